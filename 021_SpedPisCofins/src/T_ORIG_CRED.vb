''' <summary>
''' Credit origin codes: 1 set explicitly, then tiCredTranPesJurSuc implicitly 2.
''' </summary>
Public Enum T_ORIG_CRED
    tiCredDecOpeProp = 1
    tiCredTranPesJurSuc
End Enum
