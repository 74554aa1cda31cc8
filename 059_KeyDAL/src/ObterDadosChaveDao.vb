Imports Key.Entidades

''' <summary>
''' Reads the registration key stored last in USUAR (IncluiChaveRegistroDao stores it), every
''' field as it was stored. Nothing when no key has been stored.
''' </summary>
Public Class ObterDadosChaveDao
    Public Function ObterDadosChave() As UsuarDto
        Dim chaves As DataTable = Tabela("SELECT TOP 1 * FROM USUAR ORDER BY ID DESC")
        If chaves.Rows.Count = 0 Then Return Nothing
        Dim linha As DataRow = chaves.Rows(0)
        Dim Texto = Function(coluna As String) If(IsDBNull(linha(coluna)), Nothing, linha(coluna).ToString())
        Return New UsuarDto With {
            .Ativo_emUso = Texto("Ativo_emUso"), .Senha_GUI = Texto("Senha_GUI"), .CCLifor_Dias = Texto("CCLifor_Dias"),
            .DVenc_Cadastro = Texto("DVenc_Cadastro"), .DCad_Vencimento = Texto("DCad_Vencimento"), ._001_CNPJ = Texto("_001_CNPJ")}
    End Function
End Class
