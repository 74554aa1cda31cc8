' Returns groups, subgroups or sections as a DataTable, using the public _GRUSUBSEC entity and the
' chosen level. A DAO is created for each call, and a Nothing result or any error becomes
' ObterRelacaoGrupoSubGrupoSecaoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ObterRelacaoGrupoSubGrupoSecaoBo
    Dim _ObterRelacaoGrupoSubGrupoSecao As ObterRelacaoGrupoSubGrupoSecaoDao
    Public _GRUSUBSEC As GRUSUBSEC
    Private relacaoGrupoSubGrupoSecao As New DataTable
    ''' <summary>
    ''' This Tipo is declared separately from the one in ExcluirGrupoSubGrupoSecaoBo, so values of
    ''' the two types are not interchangeable.
    ''' </summary>
    Enum Tipo
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

    ''' <summary>
    ''' Calling with no argument lists at GRUPO level.
    ''' </summary>
    Function ObterRelacaoGrupoSubGrupoSecao(Optional ByVal oTipo As Tipo = ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.GRUPO) As DataTable
        Try
            _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoDao
            _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC

            relacaoGrupoSubGrupoSecao = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(oTipo)


            If relacaoGrupoSubGrupoSecao Is Nothing Then
                Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions()
            End If

            Return relacaoGrupoSubGrupoSecao

        Catch ex As Exception
            Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions(ex.Message)
        Finally
            _ObterRelacaoGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Function

End Class
