' Declares the state of a Windows Forms payments-made form as one part of a partial class. The
' fields are its controls and grid columns, typed report tables, entity and business-object
' references, and session data such as the user, company, permissions and connection line. Fields
' declared with Dim or Private are private to the class, while the Public ones can be read or set
' from outside the class. Every field here starts as Nothing or zero until some code assigns it.
Imports Solar.Core
Imports Key.Entidades
Imports Key.LOG
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Microsoft.VisualBasic.PowerPacks
Imports Loguin.Entidades
Imports Key.BLL
Imports Compras.BLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmContasPagas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The container the Windows Forms designer pattern uses to track components, so that disposing
    ''' the form can also dispose them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle the control's events through Handles clauses,
    ''' and assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtDC As SolarTextBox_
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTJ As SolarTextBox_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three separate fields of the same control type, so each one can be wired and positioned on
    ''' its own.
    ''' </summary>
    Friend WithEvents crFim1 As crFim
    Friend WithEvents crFim2 As crFim
    Friend WithEvents crFim3 As crFim
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnCancelarItem As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid column fields; being WithEvents, any Handles clause that names a column stays bound to
    ''' whichever instance the field holds.
    ''' </summary>
    Friend WithEvents TDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origem1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents atraso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Juro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NConta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NClifor As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column and a button column, the only non-text columns in this list, so a row can
    ''' be marked and acted on without editing text.
    ''' </summary>
    Friend WithEvents estornar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents estornarb As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents sinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CBco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NBCo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCor As System.Windows.Forms.DataGridViewTextBoxColumn

    'VARIAVEL DE CONTROLE 
    'MODAL

    'FORMULARIO DE CONSULTA
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' Held as fields rather than locals, so a reference to the lookup form stays available after
    ''' the method that assigns it returns.
    ''' </summary>
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial

    'FORMULARIO DE RELATORIOS
    Dim oFormPrinter As RPT.Financeiro.Pagas_1.frmParametros
    ''' <summary>
    ''' Stays Nothing until assigned, so code that reads it must allow for a missing value.
    ''' </summary>
    Dim filtro As String

    ''' <summary>
    ''' Typed tables from the report dataset. They are Public, so outside code can fill or read
    ''' them, and each one is Nothing until a table instance is assigned.
    ''' </summary>
    Public dtPagas As RPT.Financeiro.Pagas_1.dsPagas.dtPagasGeralDataTable
    Public dtsGrafico1 As RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico1DataTable
    Public dtsGrafico2 As RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico2DataTable
    Public dtsGrafico3 As RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico3DataTable

    'AREAS DE TRABALHO COM BLL (Adicionar,Excluir,Alterar e Listar)


    'ENTIDADES
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Areceber As AReceber
    Dim _Apagar As Apagar
    Dim _CX_CAIXA As CX_CAIXA
    Dim _CX_CARTAO As CX_CARTAO
    Dim _CX_BANCO As CX_BANCO
    Dim _CX_COFRE As CX_COFRE
    Dim _CX_CHEQUE As CX_CHEQUE
    Dim _CX_RECEBIDAS As CX_RECEBIDAS
    Dim _CX_PAGAS As CX_PAGAS

    ''' <summary>
    ''' Business-object references for listing, adding, changing and deleting records. Each must be
    ''' created before its methods are called, because a call on Nothing fails.
    ''' </summary>
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterRelacaoContasRecebidas As ObterrelacaoContasRecebidasBo
    Dim _ObterRelacaoContasPagas As ObterrelacaoContasPagasBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _AdicionarAReceberBo As AdicionarAReceberBo
    Dim _AdicionarAPagarBo As AdicionarPagarBo
    Dim _ExcluirCX_CAIXA As ExcluirCX_CAIXABo
    Dim _ExcluirCX_CARTAO As ExcluirCX_CARTAObo
    Dim _ExcluirCX_Banco As ExcluirCX_BancoBo
    Dim _ExcluirCX_Cofre As ExcluirCX_CofreBo
    Dim _ExcluirCX_CHEQUE As ExcluirCX_CHEQUEBo
    Dim _ExcluirPAGAS As Excluircx_PagasBo

    'listar relação de contas a receber
    Dim _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberBo
    'Listar relação de contas a Pagar
    Dim _ObterRelacaoContasAPagar As ObterRelacaoContasAPagarBo
    'ALTERAR CONTAS A RECEBER
    Dim _AlterouContasaReceber As AlterarAReceberBo
    Dim _AlterarContasApagar As AlterarAPagarBo
    'EXCLUIR CONTAS A RECEBER
    Dim _ExcluirRecebidas As ExcluirCX_RecebidasBo
    'OBTER RELAÇÃO DE ENTRADAS DE MATERIAL
    Dim _ObterEntradas As ObterRelacaoComprasBo
    'OBTER AS RELAÇÕES DIVERSAS DE CAIXA, CAIXA CHEQUE, CAIXA CARTAO E CAIXA BACO E COFRE
    Dim _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaBo
    Dim _ObterRelacaoCX_ChequeBo As ObterRelacaoCX_ChequeBo
    Dim _ObterRelacaoCX_Cartao As ObterRelacaoCX_CartaoBo
    Dim _ObterRelacaoCX_Banco As ObterRelacaoCX_BancoBo
    Dim _ObterRelacaoCX_Cofre As ObterRelacaoCX_CofreBo

    'Gerar Log Direto da Tela
    Dim _log As KeyLog

    'DADOS DIVERSOS
    Public putodeCliente As Integer
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String

    'USUARIO
    Public usuario As Key_Usuario

    'DADOS DA EMPRESA
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Public DataTable, Nothing until the caller supplies it, so reading its rows first needs a
    ''' null check.
    ''' </summary>
    Public permissaoUsuario As DataTable

    ''' <summary>
    ''' Same rule as the permissions table: code must test for Nothing before reading rows.
    ''' </summary>
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Class-level integers that keep their values between event calls, starting at zero.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

End Class
