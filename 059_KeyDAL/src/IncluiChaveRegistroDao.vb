''' <summary>
''' Stores a registration key in USUAR exactly as the registration screens hand it over (each
''' value already encrypted by them), and tells whether a key text (Senha_GUI) was stored before.
''' It makes and checks no key itself.
''' </summary>
Public Class IncluiChaveRegistroDao
    Public Function IncluirChaveDeRegistro(ByVal Ativo_emUso As String, ByVal Senha_GUI As String, ByVal CCLifor_Dias As String,
                                           ByVal DVenc_Cadastro As String, ByVal DCad_Vencimento As String, ByVal _001_CNPJ As String) As Boolean
        Return Executar("INSERT INTO USUAR (Ativo_emUso, Senha_GUI, CCLifor_Dias, DVenc_Cadastro, DCad_Vencimento, [_001_CNPJ]) VALUES (?, ?, ?, ?, ?, ?)",
                        Ativo_emUso, Senha_GUI, CCLifor_Dias, DVenc_Cadastro, DCad_Vencimento, _001_CNPJ) > 0
    End Function

    Public Function VerificaSeaGUIJafoiUSADA(ByVal Senha_GUI As String) As Boolean
        Return Tabela("SELECT ID FROM USUAR WHERE Senha_GUI = ?", Senha_GUI).Rows.Count > 0
    End Function
End Class
