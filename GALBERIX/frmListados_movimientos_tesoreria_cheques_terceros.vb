''' <summary>
''' Declares an empty class whose body adds no fields, methods or behavior.
''' </summary>
Class frmListados_movimientos_tesoreria_cheques_terceros

End Class
