''' <summary>
''' Six real-estate unit codes counting implicitly from 1 to 6.
''' </summary>
Public Enum T_UNID_IMOB
    tiUNIMOBI = 1
    tiUNIMOBII
    tiUNIMOBIII
    tiUNIMOBIV
    tiUNIMOBV
    tiUNIMOBVI
End Enum
