' Returns the next free code for a group, subgroup or section by taking the highest existing code
' in the table that Tipo selects and adding one, then disconnects the shared Conexao connection in
' the finally block.
Imports System.Data.OleDb
Imports Loguin.DAL


Public Class ObterUltimoGrupoSubGrupoSecaoDao

    ''' <summary>
    ''' The finally block sets this to Nothing, so each instance can serve only one call.
    ''' </summary>
    Private Command = New OleDbCommand

    Public Enum Tipo
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum

    Public Function ObterUltimoGrupoSubGrupoSecao(ByVal otipo As Tipo) As Int32


        Try
            Dim ultimo As Int32 = 1
            Dim Grupos As String
            Dim Codigo As String
            Dim BuscaCampo As String
            Select Case (otipo)
                Case 0 : Grupos = "GRUPO" : Codigo = "CGRU" : BuscaCampo = "NGRU"
                Case 1 : Grupos = "SUBGRUPO" : Codigo = "CSUB" : BuscaCampo = "NSUB"
                Case 2 : Grupos = "SECAO" : Codigo = "CSEC" : BuscaCampo = "NSEC"
            End Select
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT Max(" & Grupos & "." & Codigo & ") AS MaxRegistro FROM " & Grupos & ";"
            Command.CommandText = sql
            Dim dr = Command.ExecuteReader

            While dr.Read
                Try
                    ' On an empty table Max returns NULL, CInt then throws and the result stays 1;
                    ' a highest code of 7 gives 8.
                    ultimo = CInt(dr("MaxRegistro")) + 1
                Catch ex As Exception
                    ultimo = 1
                End Try
            End While
            dr.Close()
            Command.Dispose()
            Return ultimo

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

End Class
