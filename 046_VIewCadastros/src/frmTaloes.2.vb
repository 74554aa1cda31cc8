' Holds form-level state for this partial form (three data tables, a list of file paths, a drag
' flag and an image path string), builds its controls on construction, and releases designer
' components before the base form on disposal.
Partial Public Class frmTaloes
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim frmModalGlobal As New Form
    Dim msgLog As String = String.Empty
    Dim dtPessoa As New DataTable
    Dim dtBancos As New DataTable
    Dim dtRelacao As New System.Data.DataTable
    Dim listaArquivosDeletar As New List(Of String)
    Dim drag As Boolean = False
    Dim imagemScaneada As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
