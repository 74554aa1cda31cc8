''' <summary>
''' Stores six string fields behind read-write properties that return or store each value as given,
''' with no validation or parsing. Even the fields whose names mention dates, days or an active
''' state hold raw text, so any conversion to Date, number or Boolean happens in callers and can
''' fail on malformed input. Every field is Nothing until set, not an empty string. The brackets
''' only escape the identifiers, including the one that starts with an underscore and digits.
''' </summary>
Public Class UsuarDto

    Private mCCLifor_Dias As String
    Private mDVenc_Cadastro As String
    Private mDCad_Vencimento As String
    Private mSenha_GUI As String
    Private m_001_CNPJ As String
    Private mAtivo_emUso As String
    Public Property [CCLifor_Dias]() As String
        Get
            Return mCCLifor_Dias
        End Get
        Set(value As String)
            mCCLifor_Dias = value
        End Set
    End Property
    Public Property [DVenc_Cadastro]() As String
        Get
            Return mDVenc_Cadastro
        End Get
        Set(value As String)
            mDVenc_Cadastro = value
        End Set
    End Property
    Public Property [DCad_Vencimento]() As String
        Get
            Return mDCad_Vencimento
        End Get
        Set(value As String)
            mDCad_Vencimento = value
        End Set
    End Property
    Public Property [Senha_GUI]() As String
        Get
            Return mSenha_GUI
        End Get
        Set(value As String)
            mSenha_GUI = value
        End Set
    End Property

    Public Property [_001_CNPJ]() As String
        Get
            Return m_001_CNPJ
        End Get
        Set(value As String)
            m_001_CNPJ = value
        End Set
    End Property

    Public Property [Ativo_emUso]() As String
        Get
            Return mAtivo_emUso
        End Get
        Set(value As String)
            mAtivo_emUso = value
        End Set
    End Property
End Class
