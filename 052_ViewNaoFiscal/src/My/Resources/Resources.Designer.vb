Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("View.NaoFiscal.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16d", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16v", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _img_compartilhamento() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_img_compartilhamento", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property abrirCaixa128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("abrirCaixa128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property abrirCaixa64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("abrirCaixa64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_to_queue_button_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_to_queue_button_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add16Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add16Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add16Preto1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add16Preto1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add16Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add16Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add16Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add16Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add32Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add32Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add32Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add32Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addProduto32Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addProduto32Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addProduto64Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addProduto64Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property anexopreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("anexopreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arredondarDatasBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arredondarDatasBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attention() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Attention", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attention1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Attention1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property atualizar128Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("atualizar128Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property atualizar16Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("atualizar16Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property atualizar16Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("atualizar16Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AtualizarValoresBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AtualizarValoresBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AtualizarValoresBranco321() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AtualizarValoresBranco321", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property barcode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("barcode", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boleto_bancario() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boleto_bancario", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buscarAnexosPastaPreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("buscarAnexosPastaPreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculadora128Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculadora128Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculadora128Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculadora128Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculadora32Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculadora32Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculadora32Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculadora32Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancelado() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancelado", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property canceladoVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("canceladoVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancelarNFCe64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancelarNFCe64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancelarNFCe64Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancelarNFCe64Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property car_insurance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("car-insurance", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property car_insurance__1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("car-insurance (1)", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cartadeCorrecaoBranco24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cartadeCorrecaoBranco24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chave32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chave32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chave64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chave64", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chavebranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chavebranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chavePreto128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chavePreto128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cifrao64Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cifrao64Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cifrao64Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cifrao64Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close16Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close16Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close16Branco1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close16Branco1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cobranca128Azul() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cobranca128Azul", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cobranca128Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cobranca128Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cobranca128Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cobranca128Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property converterAzul128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("converterAzul128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property converterAzul16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("converterAzul16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property converterAzul161() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("converterAzul161", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ConverterBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ConverterBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ConverterBranco24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ConverterBranco24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property converterVermelho128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("converterVermelho128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property converterVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("converterVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Desistir64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Desistir64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Desistir64Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Desistir64Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property detalhes128Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("detalhes128Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property detalhes128Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("detalhes128Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DownloadVerde16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DownloadVerde16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DownloadVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DownloadVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eventoBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eventoBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eventoBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eventoBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property faturarAcimade128preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("faturarAcimade128preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property faturarAcimade128Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("faturarAcimade128Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favoritoAmarelo16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favoritoAmarelo16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favoritoPreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favoritoPreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favoritoVerde16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favoritoVerde16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property favoritoVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favoritoVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FazendaCliente128Azul() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FazendaCliente128Azul", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FazendaCliente128Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FazendaCliente128Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FazendaCliente128Vende() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FazendaCliente128Vende", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fecharCaixa128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fecharCaixa128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filtro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filtro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filtro128preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filtro128preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hashtag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hashtag", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property importarXMLNFeBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("importarXMLNFeBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property importarXMLNFeBranco64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("importarXMLNFeBranco64", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InutilizarBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InutilizarBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InutilizarBranco164() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InutilizarBranco164", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InutilizarBranco24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InutilizarBranco24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InutilizarBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InutilizarBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InutilizarBranco321() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InutilizarBranco321", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lapisPreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lapisPreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lapisPreto161() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lapisPreto161", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property liberacaoBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("liberacaoBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira16Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira16Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira16Preto1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira16Preto1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira16Vermeho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira16Vermeho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira32Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira32Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lixeira64Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lixeira64Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail_send() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mail_send", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property maisUM64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("maisUM64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menosUm64Cinza() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menosUm64Cinza", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimize16Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimize16Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimize16Branco1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimize16Branco1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimize16Branco11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimize16Branco11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimize16Branco2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minimize16Branco2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NFCe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFCe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfeEmDigitacaoAzul128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfeEmDigitacaoAzul128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfeEmDigitacaoAzul16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfeEmDigitacaoAzul16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfeEmDigitacaoVermelho128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfeEmDigitacaoVermelho128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfeEmDigitacaoVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfeEmDigitacaoVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property normalPreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("normalPreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NotaFiscalBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NotaFiscalBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property observacaoBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("observacaoBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property observacaoBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("observacaoBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offline", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offline_radio_icon_39411_ConvertImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offline_radio_icon_39411_ConvertImage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property oleoBranco16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oleoBranco16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property olho16Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("olho16Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OlhoBranco16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OlhoBranco16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OlhoBranco161() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OlhoBranco161", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property online_radio_icon_39411() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("online_radio_icon_39411", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property os128branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("os128branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property parcelamentoBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parcelamentoBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property parcelamentoBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parcelamentoBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property percentage128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("percentage128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pesquisar64Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pesquisar64Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pesquisar64Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pesquisar64Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pesquisarBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pesquisarBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printerBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printerBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property processar32Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("processar32Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Processar32branco2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Processar32branco2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property processar64Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("processar64Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property propostaRocho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("propostaRocho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property recebimentoPDV128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recebimentoPDV128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReferenciarNotasBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReferenciarNotasBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReferenciarNotasBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReferenciarNotasBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sair_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sair_64", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sair32branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sair32branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sem", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sharp_fence_white_18dp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sharp_fence_white_18dp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusBloqueado128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusBloqueado128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusNaoDefinido128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusNaoDefinido128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusOK128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusOK128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusOK1281() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusOK1281", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property statusServico128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("statusServico128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property statusServico32Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("statusServico32Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property statusServico64branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("statusServico64branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stopBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stopBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tecnico16preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tecnico16preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tecnico16verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tecnico16verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tecnico16vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tecnico16vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tecnicoOS128Branco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tecnicoOS128Branco", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeAzul128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeAzul128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeAzul16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeAzul16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeVerde128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeVerde128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeVerde16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeVerde16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeVermelho128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeVermelho128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransmitirNFeVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransmitirNFeVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property transportesbranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transportesbranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property transportesBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transportesBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UltimosPrecosProdutoVendidoBranco128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UltimosPrecosProdutoVendidoBranco128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uncheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uncheck", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uncheck16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uncheck16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vassoura_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vassoura_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vassouraBranco32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vassouraBranco32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VendaDevolucao() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VendaDevolucao", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VendaDireta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VendaDireta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VendaDiversas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VendaDiversas", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VendaTransferencia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VendaTransferencia", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VerSituacaoNfeAzul16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VerSituacaoNfeAzul16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VerSituacaoNfePreto128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VerSituacaoNfePreto128", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VerSituacaoNfePreto16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VerSituacaoNfePreto16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vip128Azul() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vip128Azul", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vip128Preto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vip128Preto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vip128Verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vip128Verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vip128Vermelho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vip128Vermelho", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xmlVerde16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xmlVerde16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xmlVermelho16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xmlVermelho16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
