' Saves a GRUSUBSEC entity through AdicionarGrupoSubGrupoSecaoDao. The Tipo argument is passed to
' the DAO unchanged. Set _GRUSUBSEC first; the method returns True or throws
' AdicionarGrupoSubGrupoSecaoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class AdicionarGrupoSubGrupoSecaoBo
    Dim _AdicionarGrupoSubGrupoSecao As AdicionarGrupoSubGrupoSecaoDao
    ''' <summary>
    ''' The DAO receives the explicit values 0, 1 and 2, so renumbering or reordering these members
    ''' changes what it gets.
    ''' </summary>
    Public Enum Tipo
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum
    Public _GRUSUBSEC As GRUSUBSEC
    Function AdicionarGrupoSubGrupoSecao(ByVal oTipo As Tipo) As Boolean
        Try
            _AdicionarGrupoSubGrupoSecao = New AdicionarGrupoSubGrupoSecaoDao
            _AdicionarGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
            Dim _retorno As Boolean = _AdicionarGrupoSubGrupoSecao.AdicionarGrupoSubGrupoSecao(oTipo)
            If _retorno = False Then Throw New AdicionarGrupoSubGrupoSecaoExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarGrupoSubGrupoSecaoExceptions(ex.Message)
        Finally
            _AdicionarGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
