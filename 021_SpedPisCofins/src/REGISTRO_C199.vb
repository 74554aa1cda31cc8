Public Class REGISTRO_C199
    '    Campo 01 - REG - Texto - fixo - obrigatório
    'Conteúdo: “C199“.
    Public Property COD_DOC_IMP As T_COD_DOC_IMP
    '    Campo 02 - COD_DOC_IMP - Numérico - tamanho 01 - obrigatório
    'Conteúdo: Código identificador do tipo do documento de importação em poder da Fazenda Nacional:
    '1 - Declaração de Importação (DI);
    '2 - Declaração Simplificada de Importação (DSI);
    '3 - Declaração de Admissão Temporária (DA).
    'Validação: Valor existente nos campos compreendido na Tabela.
    Public Property NUM_DOC__IMP As String
    '    Campo 03 - NUM_DOC_IMP - Texto – tamanho 20 - obrigatório
    'Conteúdo: Número do documento.
    'Validação: Não pode ser vazio ou “zeros”.
    Public Property VL_PIS_IMP As Double?
    '    Campo 04 - VL_PIS_IMP - Numérico - tamanho 02 - não obrigatório
    'Conteúdo: Valor do PIS-Importação.
    'Validação: Valor igual ou maior que zero.
    Public Property VL_COFINS_IMP As Double?
    '    Campo 05 - VL_COFINS_IMP - Numérico - tamanho 02 - não obrigatório
    'Conteúdo: Valor da COFINS-Importação.
    'Validação: Valor igual ou maior que zero.
    Public Property NUM_ACDRAW As String
    '    Campo 06 - NUM_ACDRAW - Texto tamanho 20 – não obrigatório
    'Conteúdo: Número do ato concessório do regime aduaneiro especial Drawback
    Public Function RetornaRegistro() As String
        ' Field order is COD_DOC_IMP, NUM_DOC__IMP, the PIS and Cofins import amounts, then
        ' NUM_ACDRAW. An empty amount still writes a pipe, so NUM_ACDRAW always stays last.
        Dim str As String = ""
        str += "|C199|"
        ' COD_DOC_IMP is written through its text conversion, with no padding or validation.
        str += Me.COD_DOC_IMP & "|"
        str += Me.NUM_DOC__IMP & "|"

        If Me.VL_PIS_IMP.HasValue Then
            str += Format(Me.VL_PIS_IMP, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.VL_COFINS_IMP.HasValue Then
            str += Format(Me.VL_COFINS_IMP, "0.00") & "|"
        Else
            str += "|"
        End If

        ' NUM_ACDRAW is optional. Nothing leaves the final field empty but keeps the trailing
        ' pipe.
        str += Me.NUM_ACDRAW & "|"
        Return str
    End Function
End Class
