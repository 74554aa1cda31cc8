' Holds this form's working tables, flags and a helper form, plus its constructor and disposal,
' where the base cleanup always runs after any component cleanup.
Partial Public Class frmCOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Dim passeiPorTudo As Boolean = False

    Dim frmModalGlobal As New Form

    Dim msgLog As String = String.Empty

    'DT


    Dim dtCOI As New DataTable

    Dim dtCST As New DataTable

    Dim dtCOICFOP As New DataTable

    Dim dtCOICFOP_I As New DataTable

    Dim dtCFOP As New DataTable

    Dim dtCentroDecustos As New DataTable

    Dim drag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
