Imports Key.DAL

''' <summary>
''' Stores a registration key as the registration screens hand it over, and tells whether a key
''' text was stored before (IncluiChaveRegistroDao). It makes, checks and accepts no key itself.
''' </summary>
Public Class IncluiChaveRegistroBo
    Private _registro As IncluiChaveRegistroDao

    Public Function IncluirChaveDeRegistroBo(ByVal Ativo_emUso As String, ByVal Senha_GUI As String, ByVal CCLifor_Dias As String,
                                             ByVal DVenc_Cadastro As String, ByVal DCad_Vencimento As String, ByVal _001_CNPJ As String) As Boolean
        Try
            _registro = New IncluiChaveRegistroDao()
            Return _registro.IncluirChaveDeRegistro(Ativo_emUso, Senha_GUI, CCLifor_Dias, DVenc_Cadastro, DCad_Vencimento, _001_CNPJ)
        Finally
            _registro = Nothing
        End Try
    End Function

    Public Function VerificaSeaGUIJafoiUSADA(ByVal Senha_GUI As String) As Boolean
        Try
            _registro = New IncluiChaveRegistroDao()
            Return _registro.VerificaSeaGUIJafoiUSADA(Senha_GUI)
        Finally
            _registro = Nothing
        End Try
    End Function
End Class
