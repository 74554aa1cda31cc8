<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadUsuarios
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    'Form overrides dispose to clean up component list.
    'Designer previsão é necessário para a o Windows Form Designer.
    Private components As System.ComponentModel.IContainer

End Class
