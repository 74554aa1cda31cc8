''' <summary>
''' Four credit discount nature codes counting implicitly from 1 to 4.
''' </summary>
Public Enum T_NAT_CRED_DESC
    tinatCRED_DESCA = 1
    tinatCRED_DESCB
    tinatCRED_DESCC
    tinatCRED_DESCD
End Enum
