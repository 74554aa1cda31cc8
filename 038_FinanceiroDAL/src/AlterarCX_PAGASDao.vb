' Writes a new movement date, and optionally a bank code, to every CX_PAGAS row whose TDoc is BOL,
' BCO, CCD or OUT and whose Origem2 equals Doc, inside one ReadCommitted transaction. Unlike the
' other updates, it takes its values as arguments rather than from an entity, and a single call
' can change several rows.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Solar.Core
Imports System.Windows.Forms
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao


Public Class AlterarCX_PAGASDao
    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' DMov is written to both DMov and DEmis, and a CBco of 0 leaves the bank code untouched. The
    ''' method returns True after commit; otherwise it rolls back and throws.
    ''' </summary>
    Public Function AlterarCX_PAGAS(id As Integer, DMov As Date?, Optional Doc As String = "", Optional CBco As Integer = 0) As Boolean
        Dim _result As Boolean = False

        Try
            'Abrindo Conexo
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Loguin.DAL.Conexao.connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim _strComando As String = ""
                ' Rows 0 to 2 are filled; row 3 stays unset and is skipped by the loop.
                Dim _arrParam(3, 1)
                Dim _Totro As Integer = 0
                Dim _strNomeColuna = ""
                Dim _valor = ""


                _arrParam(0, 0) = "DMov="
                ' A DMov without a value fails IsDate, so both date columns are then left as they
                ' were.
                If IsDate(DMov) Then
                    _arrParam(0, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    _arrParam(0, 1) = ""
                End If

                'Nova data 
                _arrParam(1, 0) = "DEmis="
                ' This repeats the test above, so DMov and DEmis are always set together or not at
                ' all.
                If IsDate(DMov) Then
                    _arrParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    _arrParam(1, 1) = ""
                End If


                _arrParam(2, 0) = "CBco="
                If Val(CBco) > 0 Then
                    _arrParam(2, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                Else
                    _arrParam(2, 1) = ""
                End If


                For i As Integer = 0 To 3
                    If _arrParam(i, 1) <> "" Then
                        _valor = _valor & _arrParam(i, 0) & _arrParam(i, 1) & ","
                    End If
                Next

                Dim Tam As Integer
                Tam = _valor.ToString.Length() - 1
                If Right(_valor, 1) = "," Then
                    _valor = Left(_valor, Tam)
                End If
                ' The SET placeholders come first and the Origem2 placeholder comes last, so its
                ' parameter must be added after all the SET parameters, as the next line does.
                _strComando = "UPDATE CX_PAGAS SET " & _valor & " Where (TDoc='BOL' or TDoc='BCO' or TDoc='CCD' or TDoc='OUT') and Origem2=?"
                ' A Doc of Nothing is bound as an empty string.
                .Parameters.AddWithValue("?", If(Doc, ""))
                .CommandText = _strComando

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Any number of matching rows, including none, leads to a commit and a True result.
            _transacao.Commit()

            _result = True

            Return _result

        Catch ex As Exception

            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing 'anular
            End If

            ' Command is released and set to Nothing, so each call needs a new instance.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            'Coletor de lixo
            GC.Collect()
            'Fechando Conexo
            Desconectar()

        End Try

    End Function

End Class
