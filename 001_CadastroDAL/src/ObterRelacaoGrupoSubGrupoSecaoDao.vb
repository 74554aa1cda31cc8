' Lists the rows of one of three lookup tables, chosen by the Tipo value, ordered by that table's
' code column. Rows can be filtered by the code and name held in the public _GRUSUBSEC field. The
' caller must assign _GRUSUBSEC before calling, because both its Id and nOme are read, and nOme
' must not be Nothing since Trim is called on it.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL

Public Class ObterRelacaoGrupoSubGrupoSecaoDao
    Public Enum Tipo
        GRUPO
        SUBGRUPO
        SECAO
    End Enum
    Dim Dt As DataTable
    Public _GRUSUBSEC As GRUSUBSEC
    Private Command As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter

    Public Function ObterRelacaoGrupoSubGrupoSecao(Optional oTipo As Tipo = Tipo.GRUPO) As DataTable
        Dim Ok As Boolean = False
        Try

            Dim sql As String = ""
            Dim NOMETABELA As String
            Dim COD As String
            Dim NOM As String

            With Me.Command
                ' The enum picks table, code column and name column together. For example,
                ' SUBGRUPO with Id 3 and a blank name yields Select * from SUBGRUPO WHERE
                ' CSUB=@CSUB order By SUBGRUPO.CSUB.
                Select Case oTipo
                    Case Tipo.GRUPO
                        NOMETABELA = "GRUPO"
                        COD = "CGRU"
                        NOM = "NGRU"
                    Case Tipo.SUBGRUPO
                        NOMETABELA = "SUBGRUPO"
                        COD = "CSUB"
                        NOM = "NSUB"
                    Case Tipo.SECAO
                        NOMETABELA = "SECAO"
                        COD = "CSEC"
                        NOM = "NSEC"
                End Select

                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Filtro As Object(,) = New Object(2, 1) {}

                Dim iX As Integer = 0
                Dim sWhere As Object = ""



                Filtro(0, 0) = COD & "="
                ' Parameter names are built from the column names, so each filter has its own
                ' placeholder. An Id of zero or less adds no code filter.
                If _GRUSUBSEC.Id > 0 Then
                    Filtro(0, 1) = "@" & COD
                    .Parameters.Add("@" & COD, OleDb.OleDbType.Integer).Value = _GRUSUBSEC.Id
                Else
                    Filtro(0, 1) = ""
                End If

                Filtro(1, 0) = NOM & " Like"
                If _GRUSUBSEC.nOme.Trim <> "" Then
                    Filtro(1, 1) = "@" & NOM
                    ' Unlike the test above, the name is not trimmed before being wrapped in %, so
                    ' surrounding spaces in nOme become part of the pattern.
                    .Parameters.Add("@" & NOM, OleDb.OleDbType.Char).Value = "%" & _GRUSUBSEC.nOme & "%"
                Else
                    Filtro(1, 1) = ""
                End If

                For w = 0 To 2
                    If Filtro(w, 1) <> "" Then
                        iX = iX + 1
                        sWhere = sWhere & Filtro(w, 0) & Filtro(w, 1) & " AND "
                    End If
                Next

                If sWhere.ToString <> "" Then
                    sWhere = "WHERE " & Left(sWhere, Len(sWhere) - 5)
                End If

                sql = "Select * from " & NOMETABELA & " " &
                      sWhere &
                " order By " & NOMETABELA & "." & COD


                .CommandText = sql


            End With


            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally

            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            ' The command is released here, so each instance serves one call.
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
