Imports System.Data.SqlClient
Imports Extenso
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmSpedFiscal
    Inherits System.Windows.Forms.Form

    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox

    ' 0 - Mercadoria para revenda;

    '1 - Matéria - prima;

    '2 - Embalagem;

    '3 - Produto em processo;

    '4 - Produto acabado

    '5 - Subproduto

    '6 - Produto intermediário

    '7 - Material de uso e consumo

    '8 - Ativo imobilizado

    '9 – Serviços

    '10 – Outros insumos

    '99 - Outras
    Enum TipoItem
        MercadoriaRevenda
        MateriaPrima
        Embalagem
        ProdutoProcesso
        ProdutoAcabado
        Subproduto
        ProdutoIntermediario
        MaterialConsumo
        AtivoImobilizado
        Servicos
        OutrosInsumos
        ''' <summary>
        ''' Members take implicit values 0 to 11, so Outras is 11 and converting it to Integer does
        ''' not yield the 99 listed above.
        ''' </summary>
        Outras
    End Enum
    ''' <summary>
    ''' Pairs a tax-situation code and operation code with an ICMS rate; unset fields stay empty or
    ''' 0.
    ''' </summary>
    Public Class CSTCFOP
        Public Property CST As String = ""
        Public Property CCFOP As String = ""
        Public Property ALIQICMS As Double = 0
    End Class
    ''' <summary>
    ''' CCLIFOR stays 0 until assigned.
    ''' </summary>
    Public Class NOTASC100
        Public Property DOC As String = ""
        Public Property CCLIFOR As Integer = 0
    End Class
End Class
