''' <summary>
''' Occupancy states coded 0 to 3, so an unset variable reads LIBERO.
''' </summary>
Public Enum tipoStatoOccupazione
    LIBERO = 0
    OCCUPATO
    OCCUPATO_PAGATO
    OCCUPATO_NON_PAGATO
End Enum
