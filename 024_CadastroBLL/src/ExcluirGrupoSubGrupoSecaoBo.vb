' Deletes a group, subgroup or section described by the public _GRUSUBSEC entity. The chosen level
' is passed as a Tipo value to a DAO created for each call, and a False result or any error
' becomes ExcluirGrupoSubGrupoSecaoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirGrupoSubGrupoSecaoBo
    Dim _ExcluirGrupoSubGrupoSecao As ExcluirGrupoSubGrupoSecaoDao
    Public _GRUSUBSEC As GRUSUBSEC
    ''' <summary>
    ''' By default numbering GRUPO is 0, SUBGRUPO 1 and SECAO 2, so reordering the members changes
    ''' the values passed on.
    ''' </summary>
    Enum Tipo
        GRUPO
        SUBGRUPO
        SECAO
    End Enum
    Function ExcluirGrupoSubGrupoSecao(ByVal oTipo As Tipo) As Boolean

        Try
            _ExcluirGrupoSubGrupoSecao = New ExcluirGrupoSubGrupoSecaoDao
            _ExcluirGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC

            Dim retorno As Boolean = _ExcluirGrupoSubGrupoSecao.ExcluirGrupoSubGrupoSecao(oTipo)

            If retorno = False Then
                Throw New ExcluirGrupoSubGrupoSecaoExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirGrupoSubGrupoSecaoExceptions(ex.Message)
        Finally
            _ExcluirGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
