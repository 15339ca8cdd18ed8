''' <summary>
''' Units of measure with the codes that DevUniMedidaStr/DevUniMedidaInt use; U is the unit ("UNI").
''' </summary>
Friend Enum UnidadEmpaque
    U = 0
    GR = 1
    GAL = 2
    KG = 3
    LIT = 4
    ML = 5
    MTS = 6
    OZ = 7
    M2 = 8
    M3 = 9
    TON = 10
End Enum
