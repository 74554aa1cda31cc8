' Carries one record as a flat set of values. Each value sits in a private field behind a public
' property whose getter returns the field and whose setter overwrites it, with no check,
' conversion or side effect. No member reads or computes from another, so any rule tying values
' together has to live in the code that fills or reads the object, and properties may be set in
' any order. Numeric, Boolean and Date values are Nullable, so an unset value stays distinct from
' 0, False or a default date. Text values start as String.Empty.
Imports System

''' <summary>
''' No constructor is declared, so Visual Basic supplies a parameterless one, and a fresh instance
''' has each Nullable field set to Nothing and each String field set to String.Empty. Equals and
''' GetHashCode are not overridden, so two instances holding identical values are still unequal
''' under Equals, which compares references. Code that deduplicates these objects in a list or
''' dictionary must compare the relevant properties itself.
''' </summary>
Public Class PRODUTO
#Region "Atributos"
    ''' <summary>
    ''' Integer codes are Nullable(Of Int32), so Nothing means nothing assigned while 0 is a real
    ''' stored value. Reading .Value while HasValue is False throws InvalidOperationException.
    ''' GetValueOrDefault() returns 0, which can no longer be told apart from a stored 0 afterwards.
    ''' </summary>
    Private _CGru As Nullable(Of Int32)
    Private _CSub As Nullable(Of Int32)
    Private _CSec As Nullable(Of Int32)
    ''' <summary>
    ''' Every String field is initialised to String.Empty, so a new instance never yields Nothing
    ''' from these getters. That only holds until a caller assigns Nothing through a setter; after
    ''' that, calls such as .Length or .Trim on the value throw NullReferenceException.
    ''' </summary>
    Private _Tipo As String = String.Empty
    Private _CProd As Nullable(Of Int32)
    Private _CprodForn As String = String.Empty
    Private _NProd As String = String.Empty
    Private _Un As String = String.Empty
    Private _Ref As String = String.Empty
    Private _Original As String = String.Empty
    Private _Marca As String = String.Empty
    ''' <summary>
    ''' Numeric values use Nullable(Of Double), which is binary floating point: adding 0.1 and 0.2
    ''' gives 0.30000000000000004, so exact equality tests or sums meant to be exact may need
    ''' Math.Round. Visual Basic lifts arithmetic over Nullable, so any expression with one Nothing
    ''' operand evaluates to Nothing rather than to the other operand; for example, Fiscal + Fisico
    ''' with Fiscal unset is Nothing.
    ''' </summary>
    Private _Fisico As Nullable(Of Double)
    Private _Fiscal As Nullable(Of Double)
    Private _FisicoP As Nullable(Of Double)
    Private _FiscalP As Nullable(Of Double)
    Private _Reserva As Nullable(Of Double)
    Private _Fabrica As Nullable(Of Double)
    Private _ADescC As Nullable(Of Double)
    Private _AICMSC As Nullable(Of Double)
    Private _AFrete As Nullable(Of Double)
    Private _AIPI As Nullable(Of Double)
    Private _AOutro As Nullable(Of Double)
    Private _FabIPI As Nullable(Of Double)
    Private _CMC As Nullable(Of Double)
    Private _AICMSD As Nullable(Of Double)
    Private _CMV As Nullable(Of Double)
    Private _ALucro As Nullable(Of Double)
    Private _Venda As Nullable(Of Double)
    Private _VVista As Nullable(Of Double)
    Private _VMinimo As Nullable(Of Double)
    Private _ADescV As Nullable(Of Double)
    Private _QMaximo As Nullable(Of Double)
    Private _QMinimo As Nullable(Of Double)
    Private _QEmb As Nullable(Of Double)
    Private _Local As String = String.Empty
    Private _AComis As Nullable(Of Double)
    Private _AISS As Nullable(Of Double)
    Private _ASTrib As Nullable(Of Double)
    Private _ClFisc As String = String.Empty
    Private _Obs As String = String.Empty
    Private _CBarra As String = String.Empty
    Private _Bitola As String = String.Empty
    ''' <summary>
    ''' Peso, Comp, Larg and Espe are held as text, not numbers, so nothing here parses them or
    ''' checks units. Sorting or comparing them compares characters, which puts "10" before "9", and
    ''' any arithmetic needs an explicit conversion that can fail on text that is not a number.
    ''' </summary>
    Private _Peso As String = String.Empty
    Private _Comp As String = String.Empty
    Private _Larg As String = String.Empty
    Private _Espe As String = String.Empty
    ''' <summary>
    ''' Flags are Nullable(Of Boolean), so each has three states. In a Visual Basic If, Nothing
    ''' behaves as False, and Not Nothing is still Nothing, which also behaves as False. As a
    ''' result, both If flag and If Not flag skip their branch when the flag was never set; test
    ''' HasValue first wherever the unset case matters.
    ''' </summary>
    Private _MPreco As Nullable(Of Boolean)
    Private _NEstoque As Nullable(Of Boolean)
    Private _NHabil As Nullable(Of Boolean)
    Private _MCF As Nullable(Of Boolean)
    Private _APromo As Nullable(Of Double)
    Private _Promo As Nullable(Of Boolean)
    Private _VPromo As Nullable(Of Double)
    ''' <summary>
    ''' Dates are Nullable(Of Date), so an absent date is Nothing rather than the Date default of
    ''' midnight on 1 January of year 1. Code that checks HasValue can tell a never-set date from a
    ''' real one, whereas a plain Date field would hold that year-1 value.
    ''' </summary>
    Private _DPromo As Nullable(Of Date)
    Private _DCad As Nullable(Of Date)
    Private _DUReaj As Nullable(Of Date)
    Private _DUCom As Nullable(Of Date)
    Private _DUVen As Nullable(Of Date)
    Private _AEspec As Nullable(Of Boolean)
    ''' <summary>
    ''' The ten fields from here to UVenda start with U. All of them except UADesc repeat the name
    ''' of a field without the leading U, such as UFabrica and Fabrica or UCMV and CMV. No code here
    ''' copies or compares within these pairs, so setting one leaves its partner unchanged.
    ''' </summary>
    Private _UFabrica As Nullable(Of Double)
    Private _UADesc As Nullable(Of Double)
    Private _UAFrete As Nullable(Of Double)
    Private _UAIPI As Nullable(Of Double)
    Private _UFabIPI As Nullable(Of Double)
    Private _UCMC As Nullable(Of Double)
    Private _UCMV As Nullable(Of Double)
    Private _UALucro As Nullable(Of Double)
    Private _UVVista As Nullable(Of Double)
    Private _UVenda As Nullable(Of Double)
    Private _UMED As Nullable(Of Int32)
    Private _CPerc As Nullable(Of Boolean)
    Private _CCliFor As Nullable(Of Int32)
    Private _Lote As Nullable(Of Boolean)
    ''' <summary>
    ''' Code-like values such as CST, UNC, NCM and the CST fields further down are strings, so their
    ''' text is kept exactly as given. A value like "007" keeps its leading zeros and "06.0" keeps
    ''' its dot; an Int32 field would preserve neither.
    ''' </summary>
    Private _CST As String = String.Empty
    Private _UNC As String = String.Empty
    Private _FabFisc As Nullable(Of Double)
    Private _Depos As Nullable(Of Double)
    Private _Consig As Nullable(Of Double)
    Private _Empres As Nullable(Of Double)
    Private _RETVD As String = String.Empty
    Private _RetVN As Nullable(Of Double)
    ''' <summary>
    ''' AVenda, AVVista, AVMinimo and AVPromo match Venda, VVista, VMinimo and VPromo apart from a
    ''' leading A. As with the U fields, each is stored separately, and nothing here keeps a pair in
    ''' step.
    ''' </summary>
    Private _AVenda As Nullable(Of Double)
    Private _AVVista As Nullable(Of Double)
    Private _AVMinimo As Nullable(Of Double)
    Private _AVPromo As Nullable(Of Double)
    Private _Lock As Nullable(Of Boolean)
    Private _Grade As Nullable(Of Boolean)
    Private _ART As Nullable(Of Double)
    Private _AICMSDST As Nullable(Of Double)
    Private _AST As Nullable(Of Double)
    Private _AComisAP As Nullable(Of Double)
    Private _AComisAV As Nullable(Of Double)
    Private _AFx As Nullable(Of Double)
    Private _AIF As Nullable(Of Double)
    Private _NMo As Nullable(Of Boolean)
    Private _Indea As Nullable(Of Boolean)
    Private _Serie As Nullable(Of Boolean)
    Private _Fator As Nullable(Of Boolean)
    Private _TEmb As String = String.Empty
    Private _T As String = String.Empty
    Private _Foto As String = String.Empty
    Private _Desab As Nullable(Of Boolean)
    Private _NCM As String = String.Empty
    ''' <summary>
    ''' Implem, peca and imobil are Nullable(Of Int32), unlike Insumo next to them, which is a
    ''' Boolean. They can therefore hold any Int32 as well as Nothing, and nothing here limits them
    ''' to 0 and 1.
    ''' </summary>
    Private _Implem As Nullable(Of Int32)
    Private _peca As Nullable(Of Int32)
    Private _imobil As Nullable(Of Int32)
    Private _Insumo As Nullable(Of Boolean)
    Private _CSTFE As String = String.Empty
    Private _CSTPIS As String = String.Empty
    Private _CSTCOFINS As String = String.Empty
    Private _CSTIPI As String = String.Empty
    ''' <summary>
    ''' ALIQ_ICMS_EXT, ALIQ_ICMS_IPI, BCICMS_INT and BCICMS_EXT use underscores, unlike most other
    ''' names, but behave the same way: plain Nullable(Of Double) storage with no range check. A
    ''' negative number or a value above 100 is stored as given.
    ''' </summary>
    Private _ALIQ_ICMS_EXT As Nullable(Of Double)
    Private _ALIQ_ICMS_IPI As Nullable(Of Double)
    Private _BCICMS_INT As Nullable(Of Double)
    Private _BCICMS_EXT As Nullable(Of Double)
    Private _ORIG_MERC As Nullable(Of Int32)
#End Region
#Region "Propriedades"
    ''' <summary>
    ''' Every property from here on is a plain pass-through: the getter returns its field unchanged
    ''' and the setter stores the argument unchanged, with no validation, no change notification and
    ''' no locking. Concurrent writers on one instance are not coordinated. A UI bound to these
    ''' properties is not told when code changes a value, so it shows the old value until the
    ''' binding is refreshed.
    ''' </summary>
    Public Property CGru() As Nullable(Of Int32)
        Get
            Return Me._CGru
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._CGru = value
        End Set
    End Property
    Public Property CSub() As Nullable(Of Int32)
        Get
            Return Me._CSub
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._CSub = value
        End Set
    End Property
    Public Property CSec() As Nullable(Of Int32)
        Get
            Return Me._CSec
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._CSec = value
        End Set
    End Property
    Public Property Tipo() As String
        Get
            Return Me._Tipo
        End Get
        Set(ByVal value As String)
            Me._Tipo = value
        End Set
    End Property
    ''' <summary>
    ''' CProd returns Nullable(Of Int32), so code that keys a Dictionary(Of Int32, ...) on it must
    ''' decide what to do while it is Nothing. CProd.Value throws when HasValue is False.
    ''' </summary>
    Public Property CProd() As Nullable(Of Int32)
        Get
            Return Me._CProd
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._CProd = value
        End Set
    End Property
    Public Property CprodForn() As String
        Get
            Return Me._CprodForn
        End Get
        Set(ByVal value As String)
            Me._CprodForn = value
        End Set
    End Property
    Public Property NProd() As String
        Get
            Return Me._NProd
        End Get
        Set(ByVal value As String)
            Me._NProd = value
        End Set
    End Property
    Public Property Un() As String
        Get
            Return Me._Un
        End Get
        Set(ByVal value As String)
            Me._Un = value
        End Set
    End Property
    Public Property Ref() As String
        Get
            Return Me._Ref
        End Get
        Set(ByVal value As String)
            Me._Ref = value
        End Set
    End Property
    Public Property Original() As String
        Get
            Return Me._Original
        End Get
        Set(ByVal value As String)
            Me._Original = value
        End Set
    End Property
    Public Property Marca() As String
        Get
            Return Me._Marca
        End Get
        Set(ByVal value As String)
            Me._Marca = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Fisico does not touch Fiscal, FisicoP, FiscalP or Reserva; each of these five values
    ''' changes only through its own setter.
    ''' </summary>
    Public Property Fisico() As Nullable(Of Double)
        Get
            Return Me._Fisico
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Fisico = value
        End Set
    End Property
    Public Property Fiscal() As Nullable(Of Double)
        Get
            Return Me._Fiscal
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Fiscal = value
        End Set
    End Property
    Public Property FisicoP() As Nullable(Of Double)
        Get
            Return Me._FisicoP
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._FisicoP = value
        End Set
    End Property
    Public Property FiscalP() As Nullable(Of Double)
        Get
            Return Me._FiscalP
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._FiscalP = value
        End Set
    End Property
    Public Property Reserva() As Nullable(Of Double)
        Get
            Return Me._Reserva
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Reserva = value
        End Set
    End Property
    Public Property Fabrica() As Nullable(Of Double)
        Get
            Return Me._Fabrica
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Fabrica = value
        End Set
    End Property
    Public Property ADescC() As Nullable(Of Double)
        Get
            Return Me._ADescC
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ADescC = value
        End Set
    End Property
    Public Property AICMSC() As Nullable(Of Double)
        Get
            Return Me._AICMSC
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AICMSC = value
        End Set
    End Property
    Public Property AFrete() As Nullable(Of Double)
        Get
            Return Me._AFrete
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AFrete = value
        End Set
    End Property
    Public Property AIPI() As Nullable(Of Double)
        Get
            Return Me._AIPI
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AIPI = value
        End Set
    End Property
    Public Property AOutro() As Nullable(Of Double)
        Get
            Return Me._AOutro
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AOutro = value
        End Set
    End Property
    Public Property FabIPI() As Nullable(Of Double)
        Get
            Return Me._FabIPI
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._FabIPI = value
        End Set
    End Property
    Public Property CMC() As Nullable(Of Double)
        Get
            Return Me._CMC
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._CMC = value
        End Set
    End Property
    Public Property AICMSD() As Nullable(Of Double)
        Get
            Return Me._AICMSD
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AICMSD = value
        End Set
    End Property
    Public Property CMV() As Nullable(Of Double)
        Get
            Return Me._CMV
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._CMV = value
        End Set
    End Property
    Public Property ALucro() As Nullable(Of Double)
        Get
            Return Me._ALucro
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ALucro = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored Nullable as is. Calling ToString on it gives an empty string
    ''' when it is Nothing. For 12.5 it gives text that follows the current culture, such as "12,5"
    ''' under a culture that uses a comma as decimal separator.
    ''' </summary>
    Public Property Venda() As Nullable(Of Double)
        Get
            Return Me._Venda
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Venda = value
        End Set
    End Property
    Public Property VVista() As Nullable(Of Double)
        Get
            Return Me._VVista
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._VVista = value
        End Set
    End Property
    Public Property VMinimo() As Nullable(Of Double)
        Get
            Return Me._VMinimo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._VMinimo = value
        End Set
    End Property
    Public Property ADescV() As Nullable(Of Double)
        Get
            Return Me._ADescV
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ADescV = value
        End Set
    End Property
    ''' <summary>
    ''' No setter compares values with each other. A comparison such as QMinimo &gt; QMaximo is
    ''' lifted in Visual Basic and yields Nothing when either side is Nothing. An If treats that
    ''' result as False, so a check written that way silently passes while either value is unset.
    ''' </summary>
    Public Property QMaximo() As Nullable(Of Double)
        Get
            Return Me._QMaximo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._QMaximo = value
        End Set
    End Property
    Public Property QMinimo() As Nullable(Of Double)
        Get
            Return Me._QMinimo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._QMinimo = value
        End Set
    End Property
    Public Property QEmb() As Nullable(Of Double)
        Get
            Return Me._QEmb
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._QEmb = value
        End Set
    End Property
    Public Property Local() As String
        Get
            Return Me._Local
        End Get
        Set(ByVal value As String)
            Me._Local = value
        End Set
    End Property
    ''' <summary>
    ''' AComis is stored apart from AComisAP and AComisAV further down, and none of the three is
    ''' derived from another here.
    ''' </summary>
    Public Property AComis() As Nullable(Of Double)
        Get
            Return Me._AComis
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AComis = value
        End Set
    End Property
    Public Property AISS() As Nullable(Of Double)
        Get
            Return Me._AISS
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AISS = value
        End Set
    End Property
    Public Property ASTrib() As Nullable(Of Double)
        Get
            Return Me._ASTrib
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ASTrib = value
        End Set
    End Property
    Public Property ClFisc() As String
        Get
            Return Me._ClFisc
        End Get
        Set(ByVal value As String)
            Me._ClFisc = value
        End Set
    End Property
    Public Property Obs() As String
        Get
            Return Me._Obs
        End Get
        Set(ByVal value As String)
            Me._Obs = value
        End Set
    End Property
    Public Property CBarra() As String
        Get
            Return Me._CBarra
        End Get
        Set(ByVal value As String)
            Me._CBarra = value
        End Set
    End Property
    Public Property Bitola() As String
        Get
            Return Me._Bitola
        End Get
        Set(ByVal value As String)
            Me._Bitola = value
        End Set
    End Property
    Public Property Peso() As String
        Get
            Return Me._Peso
        End Get
        Set(ByVal value As String)
            Me._Peso = value
        End Set
    End Property
    Public Property Comp() As String
        Get
            Return Me._Comp
        End Get
        Set(ByVal value As String)
            Me._Comp = value
        End Set
    End Property
    Public Property Larg() As String
        Get
            Return Me._Larg
        End Get
        Set(ByVal value As String)
            Me._Larg = value
        End Set
    End Property
    Public Property Espe() As String
        Get
            Return Me._Espe
        End Get
        Set(ByVal value As String)
            Me._Espe = value
        End Set
    End Property
    Public Property MPreco() As Nullable(Of Boolean)
        Get
            Return Me._MPreco
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._MPreco = value
        End Set
    End Property
    Public Property NEstoque() As Nullable(Of Boolean)
        Get
            Return Me._NEstoque
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._NEstoque = value
        End Set
    End Property
    Public Property NHabil() As Nullable(Of Boolean)
        Get
            Return Me._NHabil
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._NHabil = value
        End Set
    End Property
    Public Property MCF() As Nullable(Of Boolean)
        Get
            Return Me._MCF
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._MCF = value
        End Set
    End Property
    Public Property APromo() As Nullable(Of Double)
        Get
            Return Me._APromo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._APromo = value
        End Set
    End Property
    ''' <summary>
    ''' Promo, VPromo, DPromo and APromo are independent. Setting Promo to True does not require or
    ''' fill VPromo or DPromo, so readers should check each value's HasValue instead of inferring it
    ''' from Promo.
    ''' </summary>
    Public Property Promo() As Nullable(Of Boolean)
        Get
            Return Me._Promo
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Promo = value
        End Set
    End Property
    Public Property VPromo() As Nullable(Of Double)
        Get
            Return Me._VPromo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._VPromo = value
        End Set
    End Property
    Public Property DPromo() As Nullable(Of Date)
        Get
            Return Me._DPromo
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._DPromo = value
        End Set
    End Property
    ''' <summary>
    ''' The class never sets DCad itself: a new instance leaves it Nothing until a caller assigns
    ''' it, rather than recording the creation time.
    ''' </summary>
    Public Property DCad() As Nullable(Of Date)
        Get
            Return Me._DCad
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._DCad = value
        End Set
    End Property
    Public Property DUReaj() As Nullable(Of Date)
        Get
            Return Me._DUReaj
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._DUReaj = value
        End Set
    End Property
    Public Property DUCom() As Nullable(Of Date)
        Get
            Return Me._DUCom
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._DUCom = value
        End Set
    End Property
    Public Property DUVen() As Nullable(Of Date)
        Get
            Return Me._DUVen
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._DUVen = value
        End Set
    End Property
    Public Property AEspec() As Nullable(Of Boolean)
        Get
            Return Me._AEspec
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._AEspec = value
        End Set
    End Property
    Public Property UFabrica() As Nullable(Of Double)
        Get
            Return Me._UFabrica
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UFabrica = value
        End Set
    End Property
    Public Property UADesc() As Nullable(Of Double)
        Get
            Return Me._UADesc
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UADesc = value
        End Set
    End Property
    Public Property UAFrete() As Nullable(Of Double)
        Get
            Return Me._UAFrete
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UAFrete = value
        End Set
    End Property
    Public Property UAIPI() As Nullable(Of Double)
        Get
            Return Me._UAIPI
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UAIPI = value
        End Set
    End Property
    Public Property UFabIPI() As Nullable(Of Double)
        Get
            Return Me._UFabIPI
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UFabIPI = value
        End Set
    End Property
    Public Property UCMC() As Nullable(Of Double)
        Get
            Return Me._UCMC
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UCMC = value
        End Set
    End Property
    Public Property UCMV() As Nullable(Of Double)
        Get
            Return Me._UCMV
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UCMV = value
        End Set
    End Property
    Public Property UALucro() As Nullable(Of Double)
        Get
            Return Me._UALucro
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UALucro = value
        End Set
    End Property
    Public Property UVVista() As Nullable(Of Double)
        Get
            Return Me._UVVista
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UVVista = value
        End Set
    End Property
    Public Property UVenda() As Nullable(Of Double)
        Get
            Return Me._UVenda
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._UVenda = value
        End Set
    End Property
    Public Property UMED() As Nullable(Of Int32)
        Get
            Return Me._UMED
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._UMED = value
        End Set
    End Property
    Public Property CPerc() As Nullable(Of Boolean)
        Get
            Return Me._CPerc
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._CPerc = value
        End Set
    End Property
    Public Property CCliFor() As Nullable(Of Int32)
        Get
            Return Me._CCliFor
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._CCliFor = value
        End Set
    End Property
    Public Property Lote() As Nullable(Of Boolean)
        Get
            Return Me._Lote
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Lote = value
        End Set
    End Property
    Public Property CST() As String
        Get
            Return Me._CST
        End Get
        Set(ByVal value As String)
            Me._CST = value
        End Set
    End Property
    Public Property UNC() As String
        Get
            Return Me._UNC
        End Get
        Set(ByVal value As String)
            Me._UNC = value
        End Set
    End Property
    Public Property FabFisc() As Nullable(Of Double)
        Get
            Return Me._FabFisc
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._FabFisc = value
        End Set
    End Property
    Public Property Depos() As Nullable(Of Double)
        Get
            Return Me._Depos
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Depos = value
        End Set
    End Property
    Public Property Consig() As Nullable(Of Double)
        Get
            Return Me._Consig
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Consig = value
        End Set
    End Property
    Public Property Empres() As Nullable(Of Double)
        Get
            Return Me._Empres
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._Empres = value
        End Set
    End Property
    ''' <summary>
    ''' RETVD is text while RetVN below is a Double, and no conversion passes between them. Because
    ''' Visual Basic names are case-insensitive, a new member named RetVD would clash with RETVD.
    ''' </summary>
    Public Property RETVD() As String
        Get
            Return Me._RETVD
        End Get
        Set(ByVal value As String)
            Me._RETVD = value
        End Set
    End Property
    Public Property RetVN() As Nullable(Of Double)
        Get
            Return Me._RetVN
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._RetVN = value
        End Set
    End Property
    Public Property AVenda() As Nullable(Of Double)
        Get
            Return Me._AVenda
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AVenda = value
        End Set
    End Property
    Public Property AVVista() As Nullable(Of Double)
        Get
            Return Me._AVVista
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AVVista = value
        End Set
    End Property
    Public Property AVMinimo() As Nullable(Of Double)
        Get
            Return Me._AVMinimo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AVMinimo = value
        End Set
    End Property
    Public Property AVPromo() As Nullable(Of Double)
        Get
            Return Me._AVPromo
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AVPromo = value
        End Set
    End Property
    Public Property Lock() As Nullable(Of Boolean)
        Get
            Return Me._Lock
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Lock = value
        End Set
    End Property
    Public Property Grade() As Nullable(Of Boolean)
        Get
            Return Me._Grade
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Grade = value
        End Set
    End Property
    Public Property ART() As Nullable(Of Double)
        Get
            Return Me._ART
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ART = value
        End Set
    End Property
    Public Property AICMSDST() As Nullable(Of Double)
        Get
            Return Me._AICMSDST
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AICMSDST = value
        End Set
    End Property
    Public Property AST() As Nullable(Of Double)
        Get
            Return Me._AST
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AST = value
        End Set
    End Property
    Public Property AComisAP() As Nullable(Of Double)
        Get
            Return Me._AComisAP
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AComisAP = value
        End Set
    End Property
    Public Property AComisAV() As Nullable(Of Double)
        Get
            Return Me._AComisAV
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AComisAV = value
        End Set
    End Property
    Public Property AFx() As Nullable(Of Double)
        Get
            Return Me._AFx
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AFx = value
        End Set
    End Property
    Public Property AIF() As Nullable(Of Double)
        Get
            Return Me._AIF
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._AIF = value
        End Set
    End Property
    Public Property NMo() As Nullable(Of Boolean)
        Get
            Return Me._NMo
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._NMo = value
        End Set
    End Property
    Public Property Indea() As Nullable(Of Boolean)
        Get
            Return Me._Indea
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Indea = value
        End Set
    End Property
    Public Property Serie() As Nullable(Of Boolean)
        Get
            Return Me._Serie
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Serie = value
        End Set
    End Property
    Public Property Fator() As Nullable(Of Boolean)
        Get
            Return Me._Fator
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Fator = value
        End Set
    End Property
    Public Property TEmb() As String
        Get
            Return Me._TEmb
        End Get
        Set(ByVal value As String)
            Me._TEmb = value
        End Set
    End Property
    Public Property T() As String
        Get
            Return Me._T
        End Get
        Set(ByVal value As String)
            Me._T = value
        End Set
    End Property
    ''' <summary>
    ''' Foto holds only text. Setting it opens and checks no file, so whether the text names
    ''' anything that exists is up to the caller.
    ''' </summary>
    Public Property Foto() As String
        Get
            Return Me._Foto
        End Get
        Set(ByVal value As String)
            Me._Foto = value
        End Set
    End Property
    Public Property Desab() As Nullable(Of Boolean)
        Get
            Return Me._Desab
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Desab = value
        End Set
    End Property
    Public Property NCM() As String
        Get
            Return Me._NCM
        End Get
        Set(ByVal value As String)
            Me._NCM = value
        End Set
    End Property
    Public Property Implem() As Nullable(Of Int32)
        Get
            Return Me._Implem
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._Implem = value
        End Set
    End Property
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so callers may write peca and imobil as Peca or
    ''' Imobil. Any new member whose name differs from these only in case would clash with them.
    ''' </summary>
    Public Property peca() As Nullable(Of Int32)
        Get
            Return Me._peca
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._peca = value
        End Set
    End Property
    Public Property imobil() As Nullable(Of Int32)
        Get
            Return Me._imobil
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._imobil = value
        End Set
    End Property
    Public Property Insumo() As Nullable(Of Boolean)
        Get
            Return Me._Insumo
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            Me._Insumo = value
        End Set
    End Property
    Public Property CSTFE() As String
        Get
            Return Me._CSTFE
        End Get
        Set(ByVal value As String)
            Me._CSTFE = value
        End Set
    End Property
    Public Property CSTPIS() As String
        Get
            Return Me._CSTPIS
        End Get
        Set(ByVal value As String)
            Me._CSTPIS = value
        End Set
    End Property
    Public Property CSTCOFINS() As String
        Get
            Return Me._CSTCOFINS
        End Get
        Set(ByVal value As String)
            Me._CSTCOFINS = value
        End Set
    End Property
    Public Property CSTIPI() As String
        Get
            Return Me._CSTIPI
        End Get
        Set(ByVal value As String)
            Me._CSTIPI = value
        End Set
    End Property
    Public Property ALIQ_ICMS_EXT() As Nullable(Of Double)
        Get
            Return Me._ALIQ_ICMS_EXT
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ALIQ_ICMS_EXT = value
        End Set
    End Property
    Public Property ALIQ_ICMS_IPI() As Nullable(Of Double)
        Get
            Return Me._ALIQ_ICMS_IPI
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._ALIQ_ICMS_IPI = value
        End Set
    End Property
    Public Property BCICMS_INT() As Nullable(Of Double)
        Get
            Return Me._BCICMS_INT
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._BCICMS_INT = value
        End Set
    End Property
    Public Property BCICMS_EXT() As Nullable(Of Double)
        Get
            Return Me._BCICMS_EXT
        End Get
        Set(ByVal value As Nullable(Of Double))
            Me._BCICMS_EXT = value
        End Set
    End Property
    ''' <summary>
    ''' ORIG_MERC is the last Int32 in the class. Like the other Nullable integers, it reads back
    ''' Nothing until assigned, and an assigned 0 is kept as a real value, not treated as unset.
    ''' </summary>
    Public Property ORIG_MERC() As Nullable(Of Int32)
        Get
            Return Me._ORIG_MERC
        End Get
        Set(ByVal value As Nullable(Of Int32))
            Me._ORIG_MERC = value
        End Set
    End Property
#End Region
End Class
