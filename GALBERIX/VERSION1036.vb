' Upgrades to version 1036. First it reinitialises TIPOS_DOCUMENTO and TIPOS_CONDICION_IVA_EMPRESA
' through their INICIALIZA helpers. Then it gives providers and purchase invoices that have no
' CONDICION_IVA the CONSUMIDOR_FINAL value. Each step is gated by its table's SELECT_VERSION and
' closed with oGT_TABLAS.UPDATE, all inside trs.
Imports Fenix_Datos_GT

Module VERSION1036
    Public Sub ActualizaVersionBase1036(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1036
        Dim FECHA_VERSION As DateTime = #6/25/2018#
        Dim DESCRIPCION__VERSION As String = "Tipo DNI admitido para proveedor."

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_DOCUMENTO") < VERSION Then
            oTIPOS_DOCUMENTO.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_DOCUMENTO", VERSION, FECHA_VERSION)
        End If
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CONDICION_IVA_EMPRESA") < VERSION Then
            oTIPOS_CONDICION_IVA_EMPRESA.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_CONDICION_IVA_EMPRESA", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PROVEEDORES") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE TABLA_PROVEEDORES SET CONDICION_IVA = " & TIPOS_CONDICION_IVA_EMPRESA.CONSUMIDOR_FINAL & " WHERE CONDICION_IVA IS NULL", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_PROVEEDORES", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET CONDICION_IVA = " & TIPOS_CONDICION_IVA_EMPRESA.CONSUMIDOR_FINAL & " WHERE CONDICION_IVA IS NULL", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", VERSION, FECHA_VERSION)
        End If


        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
