namespace View.Consulta.Produtos.My.Resources
{
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    internal sealed class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;

        private static global::System.Globalization.CultureInfo resourceCulture;

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    var temp = new global::System.Resources.ResourceManager("View.Consulta.Produtos.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture
        {
            get
            {
                return resourceCulture;
            }
            set
            {
                resourceCulture = value;
            }
        }

        internal static global::System.Drawing.Bitmap add_to_queue_button_16
        {
            get
            {
                object obj = ResourceManager.GetObject(nameof(add_to_queue_button_16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }

        internal static global::System.Drawing.Bitmap add16Verde
        {
            get
            {
                object obj = ResourceManager.GetObject(nameof(add16Verde), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }

        internal static global::System.Drawing.Bitmap Agrupados128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(Agrupados128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap agrupados128Preto
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(agrupados128Preto), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap atualizar128Verde
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(atualizar128Verde), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap atualizar128Vermelho
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(atualizar128Vermelho), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap atualizar16Verde
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(atualizar16Verde), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap bancos128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(bancos128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap bancos32Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(bancos32Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap calcPrecoVendaBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(calcPrecoVendaBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap calcPrecoVendaBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(calcPrecoVendaBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap centrodeCustos
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(centrodeCustos), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap centrodeCustos128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(centrodeCustos128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap cestBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(cestBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap chequebranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(chequebranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap chequeBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(chequeBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap close16Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(close16Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap coi128b
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(coi128b), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap coletarDadosOnline
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(coletarDadosOnline), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap coletarDadosOnlineVerde
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(coletarDadosOnlineVerde), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap concluido32Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(concluido32Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap configuracao128branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(configuracao128branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static byte[] DllInscE32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(DllInscE32), resourceCulture);
                return ((byte[])(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap downloading_down_arrow
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(downloading_down_arrow), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap earth_with_dots_and_lines_of_connections_of_business
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(earth_with_dots_and_lines_of_connections_of_business), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap earth_with_dots_and_lines_of_connections_of_business__1_
        {
            get
            {
                object obj = ResourceManager.GetObject(nameof(earth_with_dots_and_lines_of_connections_of_business__1_), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }

        internal static global::System.Drawing.Bitmap favoritoPreto16
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(favoritoPreto16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap favoritoVerde16
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(favoritoVerde16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap favoritoVermelho16
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(favoritoVermelho16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap filtro
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(filtro), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap filtro128preto
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(filtro128preto), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap filtroBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(filtroBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap filtroBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(filtroBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap folha128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(folha128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap formadepagamento128b
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(formadepagamento128b), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap gssBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(gssBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap icons8_equity_security_128
        {
            get
            {
                object obj = ResourceManager.GetObject(nameof(icons8_equity_security_128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }

        internal static global::System.Drawing.Bitmap inventBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(inventBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap inventBranco321
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(inventBranco321), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap IsentosBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(IsentosBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap juntar128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(juntar128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap Juntar32Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(Juntar32Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap lixeira16Preto
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(lixeira16Preto), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap lixeira16Vermeho
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(lixeira16Vermeho), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap local128branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(local128branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap minimize16Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(minimize16Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap NCMBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(NCMBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap okBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(okBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap oleoBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(oleoBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap olho16Preto
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(olho16Preto), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap pencil_on_a_notes_paper_16
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(pencil_on_a_notes_paper_16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap pencil_on_a_notes_paper_16_vermelho
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(pencil_on_a_notes_paper_16_vermelho), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap permissao128branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(permissao128branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap pessoaBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(pessoaBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap planoDeContasGerencialBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(planoDeContasGerencialBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap printerBranco32
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(printerBranco32), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap Processar32branco2
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(Processar32branco2), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap processar64Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(processar64Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap produtoBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(produtoBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap ProdutoXMLBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(ProdutoXMLBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap refresh32branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(refresh32branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap search_in_folder_16
        {
            get
            {
                object obj = ResourceManager.GetObject(nameof(search_in_folder_16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }

        internal static global::System.Drawing.Bitmap sem
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(sem), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap semFotoPreto128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(semFotoPreto128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap semFotoPreto1281
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(semFotoPreto1281), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap semImagem128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(semImagem128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap semImagem1281
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(semImagem1281), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap servicosBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(servicosBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap Similar128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(Similar128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap similares128Preto
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(similares128Preto), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap situacaoTributariaBranco128
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(situacaoTributariaBranco128), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap talaodecheque128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(talaodecheque128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap talaodecheque128Branco1
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(talaodecheque128Branco1), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap talaodecheque32Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(talaodecheque32Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap triste
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(triste), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap updateBranco64
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(updateBranco64), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap vassoura_16
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(vassoura_16), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap VeiculoCliente128Branco
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(VeiculoCliente128Branco), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap zoom_out
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(zoom_out), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        

        
        internal static global::System.Drawing.Bitmap zoom_tool
		{
			get
			{
			              object obj = ResourceManager.GetObject(nameof(zoom_tool), resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
    }
}
