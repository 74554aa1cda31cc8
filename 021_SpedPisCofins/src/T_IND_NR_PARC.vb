''' <summary>
''' Installment indicators with the explicit values 1 to 5 and 9 for tiOutras.
''' </summary>
Public Enum T_IND_NR_PARC
    ''' <summary>
    ''' Integral
    ''' </summary>
    tiIntegral = 1
    ti12Meses = 2
    ti24Meses = 3
    ti48Meses = 4
    tiEmbBebFrias = 5
    tiOutras = 9
End Enum
