''' <summary>
''' Holds record data in three independent classes whose members are plain read/write properties
''' over private fields, with no validation, conversion or persistence, so each value a caller sets
''' comes back unchanged. Pessoa extends CCLifor and starts its string fields as empty strings.
''' CLI_IBGE and Key_Empresa leave their string fields uninitialized, so those properties return
''' Nothing until assigned. The classes never reference each other or share state, and no property
''' depends on another being set first, so fields can be filled in any order. In Pessoa, n and
''' Pessoa are two names for one field, and Key_Empresa's Uso reaches its field through Visual
''' Basic's case-insensitive names.
''' </summary>
Public Class Pessoa
    Inherits CCLifor
    ''' <summary>
    ''' Each String field here starts as an empty string rather than Nothing, so callers can
    ''' concatenate or call String methods on an unset property without a null check. Only mDCad and
    ''' the Boolean, Integer and Double fields rely on language defaults.
    ''' </summary>
    Dim mTipo As String = ""
    Dim mPessoa As String = ""
    Dim mNCliFor As String = ""
    Dim mFant As String = ""
    Dim mEnd As String = ""
    Dim mBair As String = ""
    Dim mCid As String = ""
    Dim mUF As String = ""
    Dim mCep As String = ""
    Dim mPostal As String = ""
    Dim mFone1 As String = ""
    Dim mFone2 As String = ""
    Dim mFone3 As String = ""
    Dim mCelu As String = ""
    Dim mFax As String = ""
    ''' <summary>
    ''' The RC fields form four parallel slots: slot k is described by mRCk, mFoneRCk and mNConRCk.
    ''' Nothing ties the slots together, so filling slot 3 while slot 1 stays empty is accepted.
    ''' </summary>
    Dim mRC1 As String = ""
    Dim mRC2 As String = ""
    Dim mRC3 As String = ""
    Dim mRC4 As String = ""
    Dim mFoneRC1 As String = ""
    Dim mFoneRC2 As String = ""
    Dim mFoneRC3 As String = ""
    Dim mFoneRC4 As String = ""
    Dim mNConRC1 As String = ""
    Dim mNConRC2 As String = ""
    Dim mNConRC3 As String = ""
    Dim mNConRC4 As String = ""
    ''' <summary>
    ''' The RB fields form three parallel slots made of mRBk, mAgRBk, mCCRBk, mFoneRBk and mCidRBk.
    ''' Each member of a slot is set on its own, with no check that the members agree or are all
    ''' present.
    ''' </summary>
    Dim mRB1 As String = ""
    Dim mRB2 As String = ""
    Dim mRB3 As String = ""
    Dim mAgRB1 As String = ""
    Dim mAgRB2 As String = ""
    Dim mAgRB3 As String = ""
    Dim mCCRB1 As String = ""
    Dim mCCRB2 As String = ""
    Dim mCCRB3 As String = ""
    Dim mFoneRB1 As String = ""
    Dim mFoneRB2 As String = ""
    Dim mFoneRB3 As String = ""
    Dim mCidRB1 As String = ""
    Dim mCidRB2 As String = ""
    Dim mCidRB3 As String = ""
    ''' <summary>
    ''' With no initializer this holds the default Date value (Date.MinValue), not the current date.
    ''' Callers can detect an unset DCad by comparing against that default.
    ''' </summary>
    Dim mDCad As Date
    Dim mResp As String = ""
    Dim mEmail As String = ""
    Dim mHome As String = ""
    Dim mObs As String = ""
    ''' <summary>
    ''' The Lock/NHabil and Lock1/NHabil1 pairs are four separate flags, each False by default. No
    ''' setter touches another flag, so setting Lock to True leaves Lock1 False.
    ''' </summary>
    Dim mLock As Boolean
    Dim mNHabil As Boolean
    Dim mLock1 As Boolean
    Dim mNHabil1 As Boolean
    ''' <summary>
    ''' Defaults to 0 when never assigned, so a CCusto of 0 cannot be told apart from an unset one.
    ''' </summary>
    Dim mCCusto As Integer
    Dim mFoto As String = ""
    Dim mDesab As Boolean
    Dim mNCID As String = ""
    Dim mCPais As String = ""
    Dim mNPais As String = ""
    ''' <summary>
    ''' The explicit 0 matches the Double default anyway, so TolJuro reads 0.0 until a value is
    ''' assigned.
    ''' </summary>
    Dim mTolJuro As Double = 0

    ''' <summary>
    ''' Plain pass-through with no trimming or checks. Assigning Nothing replaces the empty-string
    ''' default, after which the getter returns Nothing.
    ''' </summary>
    Public Property Tipo() As String
        Get
            Return mTipo
        End Get
        Set(ByVal Value As String)
            mTipo = Value
        End Set
    End Property
    ''' <summary>
    ''' n and Pessoa both read and write mPessoa ("F" or "J"); the callers use Pessoa.
    ''' </summary>
    Public Property n() As String
        Get
            Return mPessoa
        End Get
        Set(ByVal Value As String)
            mPessoa = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing here overwrites the empty-string default, and both Pessoa and n then
    ''' return Nothing.
    ''' </summary>
    Public Property Pessoa() As String
        Get
            Return mPessoa
        End Get
        Set(ByVal Value As String)
            mPessoa = Value
        End Set
    End Property
    Public Property NCliFor() As String
        Get
            Return mNCliFor
        End Get
        Set(ByVal Value As String)
            mNCliFor = Value
        End Set
    End Property
    Public Property Fant() As String
        Get
            Return mFant
        End Get
        Set(ByVal Value As String)
            mFant = Value
        End Set
    End Property
    ''' <summary>
    ''' The brackets are needed because End is a reserved word in Visual Basic. After a
    ''' member-access dot, callers can write obj.End without them.
    ''' </summary>
    Public Property [End]() As String
        Get
            Return mEnd
        End Get
        Set(ByVal Value As String)
            mEnd = Value
        End Set
    End Property
    Public Property Bair() As String
        Get
            Return mBair
        End Get
        Set(ByVal Value As String)
            mBair = Value
        End Set
    End Property
    Public Property Cid() As String
        Get
            Return mCid
        End Get
        Set(ByVal Value As String)
            mCid = Value
        End Set
    End Property
    Public Property UF() As String
        Get
            Return mUF
        End Get
        Set(ByVal Value As String)
            mUF = Value
        End Set
    End Property
    Public Property Cep() As String
        Get
            Return mCep
        End Get
        Set(ByVal Value As String)
            mCep = Value
        End Set
    End Property

    ''' <summary>
    ''' Postal and Cep are stored in separate fields; setting one never changes the other.
    ''' </summary>
    Public Property Postal() As String
        Get
            Return mPostal
        End Get
        Set(ByVal Value As String)
            mPostal = Value
        End Set
    End Property
    ''' <summary>
    ''' Phone strings are kept free-form, so a value with punctuation and a digits-only value are
    ''' both stored exactly as passed. The same holds for Fone2, Fone3, Celu and Fax.
    ''' </summary>
    Public Property Fone1() As String
        Get
            Return mFone1
        End Get
        Set(ByVal Value As String)
            mFone1 = Value
        End Set
    End Property

    Public Property Fone2() As String
        Get
            Return mFone2
        End Get
        Set(ByVal Value As String)
            mFone2 = Value
        End Set
    End Property

    Public Property Fone3() As String
        Get
            Return mFone3
        End Get
        Set(ByVal Value As String)
            mFone3 = Value
        End Set
    End Property

    Public Property Celu() As String
        Get
            Return mCelu
        End Get
        Set(ByVal Value As String)
            mCelu = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return mFax
        End Get
        Set(ByVal Value As String)
            mFax = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot-1 accessor. The RC, FoneRC and NConRC properties for slots 1 to 4 all follow this
    ''' pattern, each mapping to exactly one field.
    ''' </summary>
    Public Property RC1() As String
        Get
            Return mRC1
        End Get
        Set(ByVal Value As String)
            mRC1 = Value
        End Set
    End Property
    Public Property RC2() As String
        Get
            Return mRC2
        End Get
        Set(ByVal Value As String)
            mRC2 = Value
        End Set
    End Property
    Public Property RC3() As String
        Get
            Return mRC3
        End Get
        Set(ByVal Value As String)
            mRC3 = Value
        End Set
    End Property
    Public Property RC4() As String
        Get
            Return mRC4
        End Get
        Set(ByVal Value As String)
            mRC4 = Value
        End Set
    End Property
    Public Property FoneRC1() As String
        Get
            Return mFoneRC1
        End Get
        Set(ByVal Value As String)
            mFoneRC1 = Value
        End Set
    End Property
    Public Property FoneRC2() As String
        Get
            Return mFoneRC2
        End Get
        Set(ByVal Value As String)
            mFoneRC2 = Value
        End Set
    End Property
    Public Property FoneRC3() As String
        Get
            Return mFoneRC3
        End Get
        Set(ByVal Value As String)
            mFoneRC3 = Value
        End Set
    End Property
    Public Property FoneRC4() As String
        Get
            Return mFoneRC4
        End Get
        Set(ByVal Value As String)
            mFoneRC4 = Value
        End Set
    End Property
    Public Property NConRC1() As String
        Get
            Return mNConRC1
        End Get
        Set(ByVal Value As String)
            mNConRC1 = Value
        End Set
    End Property
    Public Property NConRC2() As String
        Get
            Return mNConRC2
        End Get
        Set(ByVal Value As String)
            mNConRC2 = Value
        End Set
    End Property
    Public Property NConRC3() As String
        Get
            Return mNConRC3
        End Get
        Set(ByVal Value As String)
            mNConRC3 = Value
        End Set
    End Property
    Public Property NConRC4() As String
        Get
            Return mNConRC4
        End Get
        Set(ByVal Value As String)
            mNConRC4 = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot-1 accessor for the RB group. The AgRB, CCRB, FoneRB and CidRB properties for slots 1 to
    ''' 3 map one-to-one onto their fields in the same way.
    ''' </summary>
    Public Property RB1() As String
        Get
            Return mRB1
        End Get
        Set(ByVal Value As String)
            mRB1 = Value
        End Set
    End Property

    Public Property RB2() As String
        Get
            Return mRB2
        End Get
        Set(ByVal Value As String)
            mRB2 = Value
        End Set
    End Property

    Public Property RB3() As String
        Get
            Return mRB3
        End Get
        Set(ByVal Value As String)
            mRB3 = Value
        End Set
    End Property

    Public Property AgRB1() As String
        Get
            Return mAgRB1
        End Get
        Set(ByVal Value As String)
            mAgRB1 = Value
        End Set
    End Property

    Public Property AgRB2() As String
        Get
            Return mAgRB2
        End Get
        Set(ByVal Value As String)
            mAgRB2 = Value
        End Set
    End Property

    Public Property AgRB3() As String
        Get
            Return mAgRB3
        End Get
        Set(ByVal Value As String)
            mAgRB3 = Value
        End Set
    End Property

    Public Property CCRB1() As String
        Get
            Return mCCRB1
        End Get
        Set(ByVal Value As String)
            mCCRB1 = Value
        End Set
    End Property

    Public Property CCRB2() As String
        Get
            Return mCCRB2
        End Get
        Set(ByVal Value As String)
            mCCRB2 = Value
        End Set
    End Property

    Public Property CCRB3() As String
        Get
            Return mCCRB3
        End Get
        Set(ByVal Value As String)
            mCCRB3 = Value
        End Set
    End Property

    Public Property FoneRB1() As String
        Get
            Return mFoneRB1
        End Get
        Set(ByVal Value As String)
            mFoneRB1 = Value
        End Set
    End Property

    Public Property FoneRB2() As String
        Get
            Return mFoneRB2
        End Get
        Set(ByVal Value As String)
            mFoneRB2 = Value
        End Set
    End Property

    Public Property FoneRB3() As String
        Get
            Return mFoneRB3
        End Get
        Set(ByVal Value As String)
            mFoneRB3 = Value
        End Set
    End Property

    Public Property CidRB1() As String
        Get
            Return mCidRB1
        End Get
        Set(ByVal Value As String)
            mCidRB1 = Value
        End Set
    End Property

    Public Property CidRB2() As String
        Get
            Return mCidRB2
        End Get
        Set(ByVal Value As String)
            mCidRB2 = Value
        End Set
    End Property

    Public Property CidRB3() As String
        Get
            Return mCidRB3
        End Get
        Set(ByVal Value As String)
            mCidRB3 = Value
        End Set
    End Property
    ''' <summary>
    ''' Date is a value type, so the getter hands back a copy; changing the returned value never
    ''' changes the stored mDCad.
    ''' </summary>
    Public Property DCad() As Date
        Get
            Return mDCad
        End Get
        Set(ByVal Value As Date)
            mDCad = Value
        End Set
    End Property
    Public Property Resp() As String
        Get
            Return mResp
        End Get
        Set(ByVal Value As String)
            mResp = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given, with no format check; an empty string is the unset state.
    ''' </summary>
    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property
    Public Property Home() As String
        Get
            Return mHome
        End Get
        Set(ByVal Value As String)
            mHome = Value
        End Set
    End Property
    ''' <summary>
    ''' No length limit is applied here, so any string, including a multi-line one, is kept whole.
    ''' </summary>
    Public Property Obs() As String
        Get
            Return mObs
        End Get
        Set(ByVal Value As String)
            mObs = Value
        End Set
    End Property


    ''' <summary>
    ''' Reading Lock returns only mLock. Its value has no effect on NHabil, Lock1, NHabil1 or Desab.
    ''' </summary>
    Public Property Lock() As Boolean
        Get
            Return mLock
        End Get
        Set(ByVal Value As Boolean)
            mLock = Value
        End Set
    End Property

    Public Property NHabil() As Boolean
        Get
            Return mNHabil
        End Get
        Set(ByVal Value As Boolean)
            mNHabil = Value
        End Set
    End Property

    Public Property Lock1() As Boolean
        Get
            Return mLock1
        End Get
        Set(ByVal Value As Boolean)
            mLock1 = Value
        End Set
    End Property

    Public Property NHabil1() As Boolean
        Get
            Return mNHabil1
        End Get
        Set(ByVal Value As Boolean)
            mNHabil1 = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any Integer, including negative values, without range checking.
    ''' </summary>
    Public Property CCusto() As Integer
        Get
            Return mCCusto
        End Get
        Set(ByVal Value As Integer)
            mCCusto = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the string is held. This class does no file or image access with it.
    ''' </summary>
    Public Property Foto() As String
        Get
            Return mFoto
        End Get
        Set(ByVal Value As String)
            mFoto = Value
        End Set
    End Property
    ''' <summary>
    ''' A plain flag, False by default. Setting it does not change Lock, NHabil or any other member.
    ''' </summary>
    Public Property Desab() As Boolean
        Get
            Return mDesab
        End Get
        Set(ByVal Value As Boolean)
            mDesab = Value
        End Set
    End Property
    Public Property NCID() As String
        Get
            Return mNCID
        End Get
        Set(ByVal Value As String)
            mNCID = Value
        End Set
    End Property
    ''' <summary>
    ''' CPais and NPais are independent. Setting CPais does not look up or fill NPais, so the two
    ''' can disagree if a caller sets only one.
    ''' </summary>
    Public Property CPais() As String
        Get
            Return mCPais
        End Get
        Set(ByVal Value As String)
            mCPais = Value
        End Set
    End Property

    Public Property NPais() As String
        Get
            Return mNPais
        End Get
        Set(ByVal Value As String)
            mNPais = Value
        End Set
    End Property

    ''' <summary>
    ''' Being a Double, the setter accepts any value, including negatives, without rounding.
    ''' </summary>
    Public Property TolJuro() As Double
        Get
            Return mTolJuro
        End Get
        Set(ByVal Value As Double)
            mTolJuro = Value
        End Set
    End Property

End Class

'Classe de Cidades segundo IBGE
Public Class CLI_IBGE
    ''' <summary>
    ''' These fields have no initializer, so each property of a new CLI_IBGE returns Nothing until
    ''' assigned.
    ''' </summary>
    Dim mCUF As String
    Dim mNUF As String
    Dim mEstado As String
    Dim mCCid As String
    Dim mNCid As String

    ''' <summary>
    ''' With no access modifier, a property in a class defaults to Public, so these are as visible
    ''' as Pessoa's.
    ''' </summary>
    Property CUF() As String
        Get
            Return mCUF
        End Get
        Set(ByVal Value As String)
            mCUF = Value
        End Set
    End Property
    ''' <summary>
    ''' NUF, CUF and Estado are stored separately. Assigning one never derives or checks the others.
    ''' </summary>
    Property NUF() As String
        Get
            Return mNUF
        End Get
        Set(ByVal Value As String)
            mNUF = Value
        End Set
    End Property
    Property Estado() As String
        Get
            Return mEstado
        End Get
        Set(ByVal Value As String)
            mEstado = Value
        End Set
    End Property
    ''' <summary>
    ''' CCid and NCid form a code/name pair that this class keeps apart; nothing keeps them
    ''' consistent.
    ''' </summary>
    Property CCid() As String
        Get
            Return mCCid
        End Get
        Set(ByVal Value As String)
            mCCid = Value
        End Set
    End Property
    Property NCid() As String
        Get
            Return mNCid
        End Get
        Set(ByVal Value As String)
            mNCid = Value
        End Set
    End Property
End Class


''' <summary>
''' Unlike Pessoa, this class has no explicit base class, and its String fields start as Nothing
''' rather than empty strings.
''' </summary>
Public Class Key_Empresa
    Dim mCEmpr As Integer
    Dim mNEmpr As String
    Dim mFant As String
    Dim mEnd As String
    Dim mBair As String
    Dim mCid As String
    Dim mCep As String
    Dim mUF As String
    Dim mFone As String
    Dim mFax As String
    Dim mEmail As String
    Dim mCGC As String
    Dim mIE As String
    Dim mIEST As String
    Dim mIM As String
    ''' <summary>
    ''' An unset DAber holds the default DateTime value, Date.MinValue.
    ''' </summary>
    Dim mDAber As DateTime
    Dim mObs As String
    Dim mCCusto As Integer
    ''' <summary>
    ''' Backs the Uso property. Visual Basic identifiers are case-insensitive, so the mUso written
    ''' inside Uso resolves to this field.
    ''' </summary>
    Dim mUSo As Boolean
    Dim mDesab As Boolean
    ''' <summary>
    ''' Defaults to 0, like mCEmpr and mCCusto, so an unassigned CFilial reads 0.
    ''' </summary>
    Dim mCFilial As Integer
    Dim mCCid As String
    ''' <summary>
    ''' A separate field from mUF. cUF and UF are stored and set independently, and changing one
    ''' leaves the other as it was.
    ''' </summary>
    Dim mcUF As String
    Dim mCPais As String
    Dim mNPais As String
    Dim mCNAE As String
    Dim mPadrao As Boolean
    Dim mPrefixoNFe As String

    ''' <summary>
    ''' Integer key, 0 by default. The setter accepts any Integer, so duplicate CEmpr values across
    ''' objects are not prevented here.
    ''' </summary>
    Property CEmpr() As Integer
        Get
            Return mCEmpr
        End Get
        Set(ByVal Value As Integer)
            mCEmpr = Value
        End Set
    End Property
    Property NEmpr() As String
        Get
            Return mNEmpr
        End Get
        Set(ByVal Value As String)
            mNEmpr = Value
        End Set
    End Property
    Property Fant() As String
        Get
            Return mFant
        End Get
        Set(ByVal Value As String)
            mFant = Value
        End Set
    End Property
    Property [End]() As String
        Get
            Return mEnd
        End Get
        Set(ByVal Value As String)
            mEnd = Value
        End Set
    End Property
    Property Bair() As String
        Get
            Return mBair
        End Get
        Set(ByVal Value As String)
            mBair = Value
        End Set
    End Property
    Property Cid() As String
        Get
            Return mCid
        End Get
        Set(ByVal Value As String)
            mCid = Value
        End Set
    End Property
    Property Cep() As String
        Get
            Return mCep
        End Get
        Set(ByVal Value As String)
            mCep = Value
        End Set
    End Property
    Property UF() As String
        Get
            Return mUF
        End Get
        Set(ByVal Value As String)
            mUF = Value
        End Set
    End Property
    Property Fone() As String
        Get
            Return mFone
        End Get
        Set(ByVal Value As String)
            mFone = Value
        End Set
    End Property
    Property Fax() As String
        Get
            Return mFax
        End Get
        Set(ByVal Value As String)
            mFax = Value
        End Set
    End Property
    ''' <summary>
    ''' The lower-case name does not matter to callers: Visual Basic resolves member names
    ''' regardless of case, so obj.Email also reaches this property.
    ''' </summary>
    Property email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property
    Property CGC() As String
        Get
            Return mCGC
        End Get
        Set(ByVal Value As String)
            mCGC = Value
        End Set
    End Property
    Property IE() As String
        Get
            Return mIE
        End Get
        Set(ByVal Value As String)
            mIE = Value
        End Set
    End Property
    Property IEST() As String
        Get
            Return mIEST
        End Get
        Set(ByVal Value As String)
            mIEST = Value
        End Set
    End Property
    Property IM() As String
        Get
            Return mIM
        End Get
        Set(ByVal Value As String)
            mIM = Value
        End Set
    End Property
    Property DAber() As DateTime
        Get
            Return mDAber
        End Get
        Set(ByVal Value As DateTime)
            mDAber = Value
        End Set
    End Property
    Property Obs() As String
        Get
            Return mObs
        End Get
        Set(ByVal Value As String)
            mObs = Value
        End Set
    End Property
    Property CCusto() As Integer
        Get
            Return mCCusto
        End Get
        Set(ByVal Value As Integer)
            mCCusto = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter and setter both touch the field declared as mUSo, through case-insensitive
    ''' lookup.
    ''' </summary>
    Property Uso() As Boolean
        Get
            Return mUso
        End Get
        Set(ByVal Value As Boolean)
            mUso = Value
        End Set
    End Property
    Property Desab() As Boolean
        Get
            Return mDesab
        End Get
        Set(ByVal Value As Boolean)
            mDesab = Value
        End Set
    End Property
    Property CFilial() As Integer
        Get
            Return mCFilial
        End Get
        Set(ByVal Value As Integer)
            mCFilial = Value
        End Set
    End Property
    Property CCid() As String
        Get
            Return mCCid
        End Get
        Set(ByVal Value As String)
            mCCid = Value
        End Set
    End Property
    ''' <summary>
    ''' Differs from UF by its name, not only by case, so it is a separate property with its own
    ''' field.
    ''' </summary>
    Property cUF() As String
        Get
            Return mcUF
        End Get
        Set(ByVal Value As String)
            mcUF = Value
        End Set
    End Property
    Property CPais() As String
        Get
            Return mCPais
        End Get
        Set(ByVal Value As String)
            mCPais = Value
        End Set
    End Property
    Property NPais() As String
        Get
            Return mNPais
        End Get
        Set(ByVal Value As String)
            mNPais = Value
        End Set
    End Property
    Property CNAE() As String
        Get
            Return mCNAE
        End Get
        Set(ByVal Value As String)
            mCNAE = Value
        End Set
    End Property
    ''' <summary>
    ''' Declared without parentheses, which is equivalent to Padrao() As Boolean. It defaults to
    ''' False, and nothing here stops several Key_Empresa objects from all having Padrao set to
    ''' True.
    ''' </summary>
    Property Padrao As Boolean
        Get
            Return mPadrao
        End Get
        Set(ByVal Value As Boolean)
            mPadrao = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter parameter omits ByVal, which Visual Basic assumes by default, so it behaves like
    ''' the other setters. An unset PrefixoNFe returns Nothing.
    ''' </summary>
    Property PrefixoNFe As String
        Get
            Return mPrefixoNFe
        End Get
        Set(value As String)
            mPrefixoNFe = value
        End Set
    End Property

End Class
