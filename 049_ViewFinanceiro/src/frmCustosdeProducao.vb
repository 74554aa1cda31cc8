' Declares the fields of a Windows form as one part of a partial class, with no methods here.
' These fields are the form's controls, references to other forms, data tables, business objects,
' a log object and public values that code outside the class can assign. Every field is declared
' without an initializer, so each one holds Nothing, or zero for the integers, until other code
' assigns it.
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Key.LOG
Imports Solar.Utilidades
Imports System.Windows.Forms
Imports System.Data
Imports RPT.Financeiro.Pagas_1
Imports RPT.Financeiro.Pagas_1.dsPagas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustosdeProducao
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets any method with a matching Handles clause receive this control's events once
  ''' the control is assigned to the field.
  ''' </summary>
  Friend WithEvents pnbsomas As System.Windows.Forms.Panel
  Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
  Friend WithEvents txtSomaCP As Solar.Core.SolarTextBox_
  Friend WithEvents Label50 As System.Windows.Forms.Label
  Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' dtEntreI and dtEntreF are a pair of date pickers that sit next to the labels and the sum text
  ''' box.
  ''' </summary>
  Friend WithEvents dtEntreF As Solar.Core.SolarDataPicker_
  Friend WithEvents Label51 As System.Windows.Forms.Label
  Friend WithEvents dtEntreI As Solar.Core.SolarDataPicker_

#Region "VARIAVEIS GLOBAIS"

  Private mousex As Integer
  Private mousey As Integer

  Private oFormContas As VIew.Cadastros.frmConsultaContaGerencial
  Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
  Private oFormPrinter As RPT.Financeiro.Pagas_1.frmPrinterPG1

  Private dtContas As DataTable
  Private dtbases As DataTable
  Private dtBasedaBase As DataTable
  Private dtResultado As DataTable
  Private dtConta As DataTable
  Private dtContaX As DataTable
  Private dtTMP As DataTable


  ''' <summary>
  ''' None of these business objects is created here, so each must be assigned before it is used or
  ''' the call raises a NullReferenceException.
  ''' </summary>
  Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
  Private _AlterarChaveKeySys As Key.BLL.AlterarValorKey_SysBo
  Private _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
  Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
  Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
  Private _ObterPlanoContas_Custo_Producao As Cadastro.BLL.ObterPlanoContas_Custo_ProducaoBo
  Private _Buscar_Custos_de_producao As Global.Financeiro.BLL.Buscar_Custos_de_producaoBo
  Private _Adicionar_Custo_Producao As Global.Financeiro.BLL.Adicionar_Custos_de_ProducaoBo
  Private _Excluir_Custo_Producao As Global.Financeiro.BLL.Excluir_Custo_ProducaoBo
  Private _Alterar_Custo_Producao As Global.Financeiro.BLL.Alterar_Custo_de_ProducaoBo
  Private _CX_CAIXA As CX_CAIXA
  Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
  Private _log As KeyLog

#End Region

  Public pastaUninfedaEmpresaSelecionada As String
  Public executavelUninfe As String

#Region "VARIAVEIS COMPARTILHADAS"


  ''' <summary>
  ''' These fields are Public so outside code can set the application path, connection string, user,
  ''' company and permission tables, and they stay Nothing until it does.
  ''' </summary>
  Public _pathApp As String
  Public LinhaConexao As String
  Public usuario As Loguin.Entidades.Key_Usuario
  Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
  Public permissaoUsuario As DataTable
  Public dtConfigGeral As DataTable

#End Region

End Class
