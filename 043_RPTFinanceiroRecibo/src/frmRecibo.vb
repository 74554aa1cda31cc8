' Declares the fields of a partial Windows Forms class and contains no methods. The fields fall
' into designer controls (labels, Solar text boxes, PowerPacks line shapes, a date picker,
' DataGridView text columns and a button), business-object and entity fields from the imported BLL
' and entity namespaces, and public settings that the creating code can assign directly. Every
' non-control field is declared without New, so it holds Nothing or zero until something assigns
' it.
Imports Solar.Core
Imports Key.LOG
Imports Key.Entidades
Imports Financeiro.BLL
Imports Loguin.Entidades
Imports GENERIC.BLL
Imports Cadastro.BLL
Imports VIew.Cadastros

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecibo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets methods of this class subscribe to their events through
    ''' Handles clauses. Friend makes them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tDespesas As Solar.Core.SolarTextBox_
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txJuros As Solar.Core.SolarTextBox_
    Friend WithEvents txtV1 As Solar.Core.SolarTextBox_
    Friend WithEvents txtValor As Solar.Core.SolarTextBox_
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDescontos As Solar.Core.SolarTextBox_
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents dtEmissao As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' These columns are DataGridViewTextBoxColumn objects, so their cell values are shown and
    ''' edited as text.
    ''' </summary>
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEmit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NCliFor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cheque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Extenso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents juros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descontos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents despesas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button13 As Button

    ''' <summary>
    ''' The DataView starts as Nothing. Using its members before a DataView is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim dv As DataView
    Dim _log As KeyLog
    Dim msgLog As String
    ''' <summary>
    ''' Each business-object field is declared without New and stays Nothing until an instance is
    ''' assigned. Calling a member before that throws a NullReferenceException.
    ''' </summary>
    Dim _Adicionar_Recibo As Adicionar_ReciboBo
    Dim _ObterRelacaoClientes As ObterRelacaoClientesBo
    Dim _ObterRelacaoRecibos As ObterRelacaoRecibosBo
    ''' <summary>
    ''' The type is qualified with Key.BLL because that namespace is not among the Imports above.
    ''' </summary>
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _Alterar_Recibo As Alterar_ReciboBo
    Dim _ObterUltimoReciboBo As ObterUltimoReciboBo
    Dim _ExcluirRecibo As ExcluirReciboBo
    Dim _AlterarTabela As AlterarTabelaBo
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Pessoa As Pessoa

    ''' <summary>
    ''' As a String field, oExtenso starts as Nothing rather than an empty string.
    ''' </summary>
    Dim oExtenso As String

    ''' <summary>
    ''' As a public Integer, oIDRecibo starts at 0 and can be set from outside the class.
    ''' </summary>
    Public oIDRecibo As Integer

    ''' <summary>
    ''' These public fields can be set by the creating code before the form is shown. Their String
    ''' values start as Nothing.
    ''' </summary>
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' In a comma list with one As clause, both permissaoUsuario and dtConfigGeral are DataTable
    ''' fields, and both start as Nothing.
    ''' </summary>
    Public permissaoUsuario, dtConfigGeral As DataTable
    ''' <summary>
    ''' Both mousex and mousey are Integer fields and start at 0.
    ''' </summary>
    Dim mousex, mousey As Integer
End Class
