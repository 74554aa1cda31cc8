Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
