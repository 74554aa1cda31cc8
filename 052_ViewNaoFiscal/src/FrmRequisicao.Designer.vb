<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDados As System.Windows.Forms.TabPage
    Friend WithEvents TabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents pnDados As Solar.Core.SolarPanel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ngGroupCOI As System.Windows.Forms.GroupBox
    Friend WithEvents nsGroupPessoa As System.Windows.Forms.GroupBox
    Friend WithEvents nsGropuConfig As System.Windows.Forms.GroupBox
    Friend WithEvents lblProdutosVenda As System.Windows.Forms.Button
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents dgvProdutos As System.Windows.Forms.DataGridView
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents dtEmissao As Solar.Core.SolarDataPicker_
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkUltimosValores As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtVTotal As Solar.Core.SolarTextBox_
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtSubTotal As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnParcelamento As System.Windows.Forms.Button
    Friend WithEvents btnPbs As System.Windows.Forms.Button
    Friend WithEvents SolarPanel8 As Solar.Core.SolarPanel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator4 As Solar.Core.SolarSeparator
    Friend WithEvents optNCli As System.Windows.Forms.RadioButton
    Friend WithEvents optCCli As System.Windows.Forms.RadioButton
    Friend WithEvents SolarPanel5 As Solar.Core.SolarPanel
    Friend WithEvents optNVend As System.Windows.Forms.RadioButton
    Friend WithEvents chkCancel As System.Windows.Forms.CheckBox
    Friend WithEvents optNVendN As System.Windows.Forms.RadioButton
    Friend WithEvents txtNVend_ As Solar.Core.SolarTextBox_
    Friend WithEvents txtParametro1 As Solar.Core.SolarTextBox_
    Friend WithEvents dtFim1 As Solar.Core.SolarDataPicker_
    Friend WithEvents dtInicio1 As Solar.Core.SolarDataPicker_
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents optDoc As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblRegistros As System.Windows.Forms.Label
    Friend WithEvents txtCanceladas As Solar.Core.SolarTextBox_
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPeriodo As Solar.Core.SolarTextBox_
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents dgNFProcessos As System.Windows.Forms.DataGridView
    Friend WithEvents lblMensagemProcessos As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents StatusNFeIMG As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Transmitir As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents VerSituacao As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Doc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusNFe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaminProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDoc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents optCOI As System.Windows.Forms.RadioButton
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblMensagemProdutos2 As System.Windows.Forms.Button
    Friend WithEvents dgvProdutos2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents CProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vOutro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deletar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CProdX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEDERAIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LUCRO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CMC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qCOM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vUnCom2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MI2 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private mousex As Integer
    Private mousey As Integer
    Private oFormRecebimento As Global.View.Fiscal.frmRecebimento
    Private oFormChamaBoleto As ChamaBoleto.BLL.frmChamaBoleto
    Private oFormOBS As frmObservacao
    Private oFormProduto As Global.VIew.Cadastros.frmConsultaProdutos
    Private oFormCOI As Global.VIew.Cadastros.frmCOnsultaCOI
    Private oFormLocal As Global.VIew.Cadastros.frmConsultaLocais
    Private oFormPessoa As Global.VIew.Cadastros.frmConsultaPessoas
    Private rowNew As System.Data.DataRow
    Private bloquarVisaoClientesBloqueados As Integer
    Private linhaTotalizada As Integer
    Private bloquearVendasquandooValorforSueriorA As Double
    Private _LocalCliente As Cadastro.BLL.ObterLocalClienteBo
    Private _ObterRelacaoEmailsCliente As Cadastro.BLL.ObterRelacaoEmailsClienteBo
    Private _ObterRelacaoFonesCliente As Cadastro.BLL.ObterRelacaoTelefonesClienteBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _log As Key.LOG.KeyLog
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _AlterarDadosSeletivosPessoaBo As Cadastro.BLL.AlterarDadosSeletivosPessoaBo
    Private _ObterClientesVencidosBo As Global.Financeiro.BLL.ObterClientesVencidosBo
    Private _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _ObterIDES_ProdutoItemSelecionado As Vendas.BLL.ObterIDES_ProdutoItemSelecionadoBo
    Private _ModificoStatusUltimoNUmeroDoc As Vendas.BLL.AlterarSituacaoUltimoNumeroUsadoDocBo
    Private _ObterUltimoDoc As Vendas.BLL.ObterUltimoDocBo
    Private _VerificoSeEsteNumeroDOc_EstaUSadoBO As Vendas.BLL.VerificoSeEsteNumeroDOC_EstaUSadoBO
    Private _ExcluirNumeradorUsadoDoc As Vendas.BLL.ExcluirNumeradorUsadoDocBo
    Private _AdicionarDetalhesVenda As Vendas.BLL.AdicionarDetalhesVendaBo
    Private _AdicionarES_PRODUTO As Vendas.BLL.AdicionarES_PRODUTOBo
    Private _Atualizar_AlterarEstoqueProduto As Cadastro.BLL.AlterarEstoqueProdutoBo
    Private _AtualizarInventarioBo As Cadastro.BLL.AtualizarInventarioBo
    Private _AdicionarParcela As Vendas.BLL.AdicionarParcelasBo
    Private _AdicionarAReceberBo As Global.Financeiro.BLL.AdicionarAReceberBo
    Private _AdicionarCX_CAIXA As Global.Financeiro.BLL.AdicionarCX_CAIXABo
    Private _AdicionarCX_RECEBIDAS As Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
    Private _ExcluirCaixa As Global.Financeiro.BLL.ExcluirCX_CAIXABo
    Private _ExcluirRecebidas As Global.Financeiro.BLL.ExcluirCX_RecebidasBo
    Private _ExcluirAReceber As Global.Financeiro.BLL.ExcluirAReceberBo
    Private _ExcluirParcelasBo As Vendas.BLL.ExcluirParcelasBo
    Private _AlterarDetalhesVenda As Vendas.BLL.AlterarDetalhesVendaBo
    Private _Excluir_EX_PRODUTODoc As Vendas.BLL.Excluir_EX_PRODUTODocBo
    Private _ExcluirDocumento As Vendas.BLL.ExcluirDocumentoBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente
    Private _Produto As Key.Entidades.PRODUTO
    Private _ES_PRODUTO As Key.Entidades.ES_PRODUTO
    Private _VENDA As Key.Entidades.VENDA
    Private _PARCELA As Key.Entidades.PARCELA
    Private _Areceber As Key.Entidades.AReceber
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS
    Public codigoCaixa As Integer
    Public codigoPDV As Integer
    Public executavelUninfe As String
    Public _pathApp As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As System.Data.DataTable
    Public dtConfigGeral As System.Data.DataTable

End Class
