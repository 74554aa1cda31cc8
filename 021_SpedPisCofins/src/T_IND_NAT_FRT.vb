''' <summary>
''' Freight nature codes counting from 0 to 5, then 9 for tiOutras.
''' </summary>
Public Enum T_IND_NAT_FRT
    tiOpeVendVend = 0
    tiOpeVendAdq
    tiOperCompGerCred
    tiOperCompNGerCred
    tiTransfProdAcabad
    tiTransProdEmElab
    tiOutras = 9
End Enum
