Imports System.IO
Imports Key.Entidades
Imports Key.BLL
Imports StringDeConecao
Imports EmailUnidanfe
Imports EmailUnidanfe.BLL
Imports Compras.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports System.Drawing.Drawing2D
Imports Key.EmpresaBLL
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpedFiscal
    Inherits System.Windows.Forms.Form

    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim frmModalGlobalImput As Form
    Dim chaveLocal As UsuarDto
    Dim _ObterChaveLocal As ObterDadosChaveBo

    'Controles de Contador
    Dim filtro As String

    '************************************************************************
    Public executavelUninfe As String
    ''' <summary>
    ''' These fields are Public so the code that opens this window can fill them. The Dim fields are
    ''' Private to this class. Public fields carry no checks, and any that are still Nothing throw
    ''' when a member of them is read.
    ''' </summary>
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    '************************************************************************

    Dim SW As StreamWriter

    Public dtConfigGeral As DataTable

    'DataTables Pessoas (cliente, fornecedor, cliente/fornecedor, funcionario)


    'DataTable 200


    'Dataview Pessoas (CLIENTE, FORNECEDOR, CLIENTE/FORNECEDOR, FUNCIONARIO)

    'Dataview 200


    'DataSets

    Dim emailUD As emailExt

    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _loguinBo As LoguinBO
    Dim _InformacoesUsuario As InformacoesUsuarioLogadoBo
    Dim ObterDadosEmpresaLogada As ObtemDadosEmpresaLogadaBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _ObterRelacaoProdutos As ObterRelacaoProdutos_2Bo
    Dim _ObterEntradas As ObterRelacaoComprasBo
    Dim _ObterRelacaoFatura As ObterRelacaoFaturaBo
    Dim _ObterPessoaDocumento As ObterDadosDocumentoBo
    Dim _ObterRelacaoCoi As ObterOperacoesInternasBo


    'Entidades
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor

    Dim ID_Compra As Integer
    Dim ID_Produto_NFCe As Integer

    'VARIAVEIS BLOCO 0000-
    Dim DataInicial_Int As Date

    ''' <summary>
    ''' The file writes dates as text of eight digits, day, month, year with no separators, and
    ''' amounts with a comma as decimal separator. For this reason, many values below are held as
    ''' String instead of Date or number.
    ''' </summary>
    Dim Dt_Inicial_Arq As String
    Dim Dt_Final_Arq As String


    '---Variaveis Controle de Conteudo do Arquivo---'
    Dim Cod_Vers_AtoCotepe As String

    'Variaveis Zero Info ADICIONAIS

    'VARIAVEIS 0150

    'VARIAVEIS BLOCO 0100-CONTADOR
    Dim nome_Contador As String
    Dim CPF_Contador As String
    Dim CRC_Contador As String
    Dim CNPJ_Contador As String
    Dim CEP_Contador As String
    Dim Endereco_Contador As String
    Dim Numero_Contador As String
    Dim Compl_Contador As String
    Dim Bairro_Contador As String
    Dim Fone_Contador As String
    Dim Fax_Contador As String
    Dim Email_Contador As String
    Dim codMunicipio_Contador As String

    'VARIAVEIS 0150
    Dim CNPJ_CPF_Participante As String



    'Variaveis Bloco 0200

    'Variaveis Bloco 0206

    'Variaveis 0460 (TABELA TIPO DE LANCAMENTO)

    'VARIAVEIS BLOCO 0 - QUANTIDADE DE LINHAS

    'VARIAVEIS BLOCO C - QUANTIDADE DE LINHAS


    'VARIAVEIS BLOCO C -VARIAVEIS DE VALIDAÇÃO
    Dim ID_Venda_NFe As Integer

    'VARIAVEIS BLOCO C -VARIAVEIS NOTA FISCAL


    'Variaveis de Var de NFCe aGREGAR//Complemetno de Inform, Fiscais


    'Variáveis Itens de Documento



    'Variáveis Bloco C Analitico
    Dim Vlr_Total_Item As Decimal

    Dim Vlr_Oper_Analt_Doc As Decimal

    ''' <summary>
    ''' Decimal keeps base-10 amounts exact: adding 0.10 and 0.20 gives exactly 0.30, so the per-CST
    ''' and per-CFOP sums here add up to the cents of their items.
    ''' </summary>
    Dim Vlr_Oper_102 As Decimal
    Dim Vlr_Oper_400 As Decimal

    Dim Vlr_Outrs_Desp_Item As Decimal
    Dim Vlr_Frete_Item As Decimal
    Dim Vlr_Seguro_Item As Decimal
    Dim Vlr_Desconto_Item As Decimal
    Dim Vlr_IPI_Item As Decimal
    Dim Vlr_ICMS_Subst_Item As Decimal
    Dim VLr_OutrDespesas As Decimal
    Dim Vlr_FUNCEP_vFCPST_Item As Decimal


    Dim Vlr_Total_Item_NFCe As Decimal
    Dim Vlr_Desconto_Item_NFCe As Decimal



    Dim Vlr_Oper_500 As Decimal
    Dim Vlr_Total_Item_NFe As Decimal
    Dim Vlr_Total_Item_IPI_400_C190 As Decimal
    Dim Vlr_Total_Item_IPI_102_C190 As Decimal

    'Variaveis BLOCO B

    'Variaveis Bloco C

    'Variaveis Bloco D


    'VARIAVEL BLOCO E


    'VARIAVEL BLOCO E_ST

    'VARIAVEL BLOCO E_COMB


    'Variaveis Bloco E

    'VARIAVEIS BLOCO G

    'VARIAVEIS BLOCO H

    'VARIAVEIS BLOCO K

    'Variaveis BLOCO 1

    'VARIAVEIS BLOCO 9
#Region "Variaveis para Mover MOVER O FORM"
    Dim mousex As Integer
    Dim mousey As Integer

#End Region

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

End Class
