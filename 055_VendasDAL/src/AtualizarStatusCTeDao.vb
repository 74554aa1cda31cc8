Option Explicit On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar

''' <summary>
''' Updates CTE rows whose Doc equals the trimmed Doc argument. With the default "", only rows whose
''' Doc is empty match.
''' </summary>
Public Class AtualizarStatusCTeDao

#Region "Atributo"
    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand
#End Region

    ''' <summary>
    ''' Each instance supports one call, because the Finally block sets Command to Nothing.
    ''' </summary>
    Public Function AtualizarStatusCTe(ByVal StatusNFe As String, Optional ByVal NProt As String = "", Optional ByVal CaminProt As String = "", Optional ByVal Doc As String = "") As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = "" 'Cria a variavel da instrução SQL
                ' Four rows. Row 3 stays Nothing and is skipped, because Nothing compares equal to
                ' "".
                Dim Campos(3, 1) 'Cria um array para pegar os campos da instrução SQL com valor
                Dim indice As Integer = 0 'Cria a variavel que será utilizada no looping
                Dim ValoresDois As Object = ""
                Dim Valores As Object = ""
                '----------Parametros------------------------------------------------------------------------------------------------------------
                Campos(0, 0) = "SituacaoCte=" 'Instrução SQL + Campo tabela, eu tenho que por o "=" depois do campo que quer enviar
                If StatusNFe.Trim <> "" Then 'Testa o valor
                    Campos(0, 1) = "?" 'coloca "?" na Valor
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(StatusNFe.ToString.Trim, 255)) 'Manda o valor para dentro do array Parameters como Valor
                Else
                    Campos(0, 1) = "" 'Se não trouxer nada deixa em branco
                End If
                Campos(1, 0) = "ProtocoloAutorizacao="
                If NProt.Trim <> "" Then
                    Campos(1, 1) = "?"
                    ' Cut to 15 characters after trimming, just as the status is cut to 255 and
                    ' the path to 200.
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(NProt.ToString.Trim, 15))
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "CaminhoCTe="
                If CaminProt.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CaminProt.ToString.Trim, 200))
                Else
                    Campos(2, 1) = ""
                End If
                '------------Parametros--------------------------------------------------------------------------------------------------------
                '----------Montando a Instrução SQL----------------------------
                For indice = 0 To (Campos.Length / 2) - 1 'pega a quantidade de variaveis que o array possui
                    If Campos(indice, 1) <> "" Then 'Caso a valor seja não vazia 
                        ValoresDois = ValoresDois & Campos(indice, 0) & Campos(indice, 1) & ","

                    End If
                Next
                ' Drops the trailing comma. For example, "SituacaoCte=?," has 14 characters and
                ' keeps the first 13.
                Dim es As Integer = ValoresDois.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(ValoresDois, 1) = "," Then
                    ValoresDois = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ValoresDois, es)
                End If
                '----------Montando a Instrução SQL----------------------------
                SQL = "UPDATE CTE SET " & ValoresDois & " Where Doc=?" 'Joga na variavel SQL a Instrução SQL UPDATE
                ' Bound after the SET values because the Doc placeholder is last in the text. If
                ' none of the three fields is filled, the SET list is empty, the database rejects
                ' the statement and the Catch rolls back.
                .Parameters.AddWithValue("?", Doc.ToString.Trim)

                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            retorno = True

            Return retorno

        Catch ex As Exception
            _transacao.Rollback()
            ' Callers receive a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If


            GC.Collect()
            Desconectar()
        End Try

    End Function

End Class
