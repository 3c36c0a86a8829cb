''' <summary>TIQUES_BASCULA.TIPO_PRODUCTOR of a weighbridge ticket bought from a supplier (not from a farm).</summary>
Public Enum ECompraTiqueProductor As Byte
    PROVEEDOR = Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR
End Enum
