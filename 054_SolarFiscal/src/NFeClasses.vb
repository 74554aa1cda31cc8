''' <summary>
''' Plain data holders arranged as a tree: a RetConsCad carries result fields and a list of infCad,
''' and each infCad carries one enderConsCadInf. There is no logic beyond get and set. The
''' constructors create the child list and the child address, so code can add entries or set address
''' fields on a new object without a null check. Most string fields start as an empty string, so an
''' unset one reads as "" rather than Nothing.
''' </summary>
Public Class NFeClasses
    ''' <summary>
    ''' Nothing here parses or validates; cStat, cUF and dhCons hold whatever the caller assigns,
    ''' and read as 0 or DateTime.MinValue until then.
    ''' </summary>
    Public Class RetConsCad
        Private m_cStat As Integer = 0
        Private m_xMotivo As String = ""
        Private m_UF As String = ""
        Private m_IE As String = ""
        Private m_CNPJ As String = ""
        Private m_CPF As String = ""
        ''' <summary>
        ''' Has no initializer, so it reads as DateTime.MinValue until set; an unset value can only
        ''' be told from a real one by comparing against it.
        ''' </summary>
        Private m_dhCons As DateTime
        Private m_cUF As Integer
        ''' <summary>
        ''' Set to a new empty list by the constructor; the setter accepts any list reference,
        ''' including Nothing, and stores it as given.
        ''' </summary>
        Private m_infCad As List(Of infCad)

        Public Property cStat() As Integer
            Get
                Return m_cStat
            End Get
            Set(ByVal value As Integer)
                m_cStat = value
            End Set
        End Property

        Public Property xMotivo() As String
            Get
                Return m_xMotivo
            End Get
            Set(ByVal value As String)
                m_xMotivo = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Return m_UF
            End Get
            Set(ByVal value As String)
                m_UF = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Return m_IE
            End Get
            Set(ByVal value As String)
                m_IE = value
            End Set
        End Property

        Public Property CNPJ() As String
            Get
                Return m_CNPJ
            End Get
            Set(ByVal value As String)
                m_CNPJ = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return m_CPF
            End Get
            Set(ByVal value As String)
                m_CPF = value
            End Set
        End Property

        Public Property dhCons() As DateTime
            Get
                Return m_dhCons
            End Get
            Set(ByVal value As DateTime)
                m_dhCons = value
            End Set
        End Property

        Public Property cUF() As Integer
            Get
                Return m_cUF
            End Get
            Set(ByVal value As Integer)
                m_cUF = value
            End Set
        End Property

        Public Property infCad() As List(Of infCad)
            Get
                Return m_infCad
            End Get
            Set(ByVal value As List(Of infCad))
                m_infCad = value
            End Set
        End Property

        ''' <summary>
        ''' Creating the list here means a fresh result has zero entries rather than Nothing, so a
        ''' Count of 0 means none were added.
        ''' </summary>
        Public Sub New()
            Me.infCad = New List(Of infCad)()
        End Sub
    End Class

    ''' <summary>
    ''' One entry of the list held by RetConsCad; each instance gets its own address object from its
    ''' constructor.
    ''' </summary>
    Public Class infCad
        Private m_IE As String = ""
        Private m_CNPJ As String = ""
        Private m_CPF As String = ""
        ''' <summary>
        ''' Unlike most strings here, m_UF has no initializer, so UF reads as Nothing until
        ''' assigned.
        ''' </summary>
        Private m_UF As String
        Private m_xNome As String = ""
        Private m_xFant As String = ""
        Private m_IEAtual As String = ""
        ''' <summary>
        ''' Also has no initializer; IEUnica reads as Nothing, not an empty string, until set.
        ''' </summary>
        Private m_IEUnica As String
        ''' <summary>
        ''' The three dates default to DateTime.MinValue, so an unset dBaixa, dUltSit or dIniAtiv
        ''' all read as that same value.
        ''' </summary>
        Private m_dBaixa As DateTime
        Private m_dUltSit As DateTime
        Private m_dIniAtiv As DateTime
        ''' <summary>
        ''' Integer, so an unset CNAE reads as 0, and a code written with leading zeros loses them:
        ''' 0111301 is held as 111301.
        ''' </summary>
        Private m_CNAE As Integer
        Private m_xRegApur As String = ""
        Private m_cSit As String = ""
        ''' <summary>
        ''' Filled by the constructor; the setter swaps the whole address, and two entries share one
        ''' address object if the same instance is assigned to both.
        ''' </summary>
        Private m_ender As enderConsCadInf


        Public Property IE() As String
            Get
                Return m_IE
            End Get
            Set(ByVal value As String)
                m_IE = value
            End Set
        End Property

        Public Property CNPJ() As String
            Get
                Return m_CNPJ
            End Get
            Set(ByVal value As String)
                m_CNPJ = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return m_CPF
            End Get
            Set(ByVal value As String)
                m_CPF = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Return m_UF
            End Get
            Set(ByVal value As String)
                m_UF = value
            End Set
        End Property

        Public Property xNome() As String
            Get
                Return m_xNome
            End Get
            Set(ByVal value As String)
                m_xNome = value
            End Set
        End Property

        Public Property xFant() As String
            Get
                Return m_xFant
            End Get
            Set(ByVal value As String)
                m_xFant = value
            End Set
        End Property

        Public Property IEAtual() As String
            Get
                Return m_IEAtual
            End Get
            Set(ByVal value As String)
                m_IEAtual = value
            End Set
        End Property

        Public Property IEUnica() As String
            Get
                Return m_IEUnica
            End Get
            Set(ByVal value As String)
                m_IEUnica = value
            End Set
        End Property

        Public Property dBaixa() As DateTime
            Get
                Return m_dBaixa
            End Get
            Set(ByVal value As DateTime)
                m_dBaixa = value
            End Set
        End Property

        Public Property dUltSit() As DateTime
            Get
                Return m_dUltSit
            End Get
            Set(ByVal value As DateTime)
                m_dUltSit = value
            End Set
        End Property

        Public Property dIniAtiv() As DateTime
            Get
                Return m_dIniAtiv
            End Get
            Set(ByVal value As DateTime)
                m_dIniAtiv = value
            End Set
        End Property

        Public Property CNAE() As Integer
            Get
                Return m_CNAE
            End Get
            Set(ByVal value As Integer)
                m_CNAE = value
            End Set
        End Property

        Public Property xRegApur() As String
            Get
                Return m_xRegApur
            End Get
            Set(ByVal value As String)
                m_xRegApur = value
            End Set
        End Property

        Public Property cSit() As String
            Get
                Return m_cSit
            End Get
            Set(ByVal value As String)
                m_cSit = value
            End Set
        End Property

        Public Property ender() As enderConsCadInf
            Get
                Return m_ender
            End Get
            Set(ByVal value As enderConsCadInf)
                m_ender = value
            End Set
        End Property

        ''' <summary>
        ''' Creating the address here lets callers set ender.xLgr and the other address fields on a
        ''' new entry directly.
        ''' </summary>
        Public Sub New()
            Me.ender = New enderConsCadInf()
        End Sub
    End Class

    ''' <summary>
    ''' Address fields for one infCad; the five strings start empty and the two numeric fields start
    ''' at 0.
    ''' </summary>
    Public Class enderConsCadInf
        Private m_xLgr As String = ""
        Private m_nro As String = ""
        Private m_xCpl As String = ""
        Private m_xBairro As String = ""
        ''' <summary>
        ''' Integer, so an unset cMun reads as 0, which cannot be told apart from an assigned 0.
        ''' </summary>
        Private m_cMun As Integer
        Private m_xMun As String = ""
        ''' <summary>
        ''' Integer, so leading zeros are not kept: 01001000 is held as 1001000, and code needing a
        ''' fixed width must pad it again.
        ''' </summary>
        Private m_CEP As Integer

        Public Property xLgr() As String
            Get
                Return m_xLgr
            End Get
            Set(ByVal value As String)
                m_xLgr = value
            End Set
        End Property

        Public Property nro() As String
            Get
                Return m_nro
            End Get
            Set(ByVal value As String)
                m_nro = value
            End Set
        End Property

        Public Property xCpl() As String
            Get
                Return m_xCpl
            End Get
            Set(ByVal value As String)
                m_xCpl = value
            End Set
        End Property

        Public Property xBairro() As String
            Get
                Return m_xBairro
            End Get
            Set(ByVal value As String)
                m_xBairro = value
            End Set
        End Property

        Public Property cMun() As Integer
            Get
                Return m_cMun
            End Get
            Set(ByVal value As Integer)
                m_cMun = value
            End Set
        End Property

        Public Property xMun() As String
            Get
                Return m_xMun
            End Get
            Set(ByVal value As String)
                m_xMun = value
            End Set
        End Property

        Public Property CEP() As Integer
            Get
                Return m_CEP
            End Get
            Set(ByVal value As Integer)
                m_CEP = value
            End Set
        End Property
    End Class
End Class
