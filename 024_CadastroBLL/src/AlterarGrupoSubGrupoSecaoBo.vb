' Updates a group, subgroup or section held in _GRUSUBSEC through a new
' AlterarGrupoSubGrupoSecaoDao, with the level chosen by the Tipo value.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class AlterarGrupoSubGrupoSecaoBo
    Dim _AlterarGrupoSubGrupoSecao As AlterarGrupoSubGrupoSecaoDao
    ''' <summary>
    ''' Passed unchanged to the DAO; the values 0, 1 and 2 follow the DAO's own order.
    ''' </summary>
    Public Enum Tipo
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum
    ''' <summary>
    ''' Must be set before AlterarGrupoSubGrupoSecao is called; it is assigned to the DAO's field as
    ''' it stands.
    ''' </summary>
    Public _GRUSUBSEC As GRUSUBSEC
    ''' <summary>
    ''' Returns True, or throws AlterarGrupoSubGrupoSecaoExceptions for a False result or a DAO
    ''' error.
    ''' </summary>
    Function AlterarGrupoSubGrupoSecao(ByVal oTipo As Tipo) As Boolean
        Try
            _AlterarGrupoSubGrupoSecao = New AlterarGrupoSubGrupoSecaoDao
            _AlterarGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
            Dim _retorno As Boolean = _AlterarGrupoSubGrupoSecao.AlterarGrupoSubGrupoSecao(oTipo)
            If _retorno = False Then Throw New AlterarGrupoSubGrupoSecaoExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarGrupoSubGrupoSecaoExceptions(ex.Message)
        Finally
            _AlterarGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
