''' <summary>
''' Accessory codes with four named negative values and ALTRO fixed at zero.
''' </summary>
Public Enum tipoAccessori
    PASSAGGIO = -1
    BAR_CASSA = -2
    VUOTO = -3
    NUMERAZIONE = -4
    ALTRO = 0
End Enum
