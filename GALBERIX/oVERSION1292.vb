' Creates the fourteen queue tables as schema step numero_version. ACTUALIZAR opens a transaction
' on the connection and runs one private step per table, in the same order as the removal list in
' oVERSION1291. It then updates the version through oVERSION and commits. Each step asks
' oGT_TABLAS.SELECT_VERSION for the version stored under its table name. Only when that version is
' below numero_version does the step call the matching CREATE class and register the name with
' oGT_TABLAS.INSERT. Nothing is committed unless every call returns.
Imports Fenix_Datos_GT

Public Class oVERSION1292
    ''' <summary>
    ''' Set once by ACTUALIZAR. The steps use their own parameter of the same name, which shadows
    ''' this field.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction

    REM 2025/11 - Cola Ventas Facturas
    Private Shared numero_version As Integer = 1292
    ''' <summary>
    ''' Only the version bookkeeping in ACTUALIZAR uses this date. The per-table INSERT calls record
    ''' oVERSION's constants instead.
    ''' </summary>
    Private Shared fecha_version As Date = #10/20/2022#
    'ESTE SCRIPT CORRESPONDE A "Release_148_KK_3_Tablas_Extras_Cola_Ventas_Facturas_23_11_2024.sql"

    Private Shared comentarios As String = ""

    ''' <summary>
    ''' ACTUALIZAR CONTIENE LAS SENTENCIAS SQL NECESARIAS
    ''' PARA LEVANTAR UNA VERSION FUNCIONAL DEL SISTEMA
    ''' </summary>
    ''' <param name="cnn"></param>
    ''' <remarks></remarks>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        ' cnn must already be open. Every CREATE, SELECT_VERSION and INSERT below receives this
        ' transaction.
        trs = cnn.BeginTransaction

        ' The steps run in this fixed order. If a CREATE class defines a foreign key onto another
        ' queue table, the referenced table's step must stay earlier in this list.
        COLA_VENTAS_FACTURAS(trs)
        COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(trs)
        COLA_VENTAS_FACTURAS_ERRORES(trs)
        COLA_VENTAS_FACTURAS_FACTURAS(trs)
        COLA_VENTAS_FACTURAS_IMPUESTOS(trs)
        COLA_VENTAS_FACTURAS_ITEMS(trs)
        COLA_VENTAS_FACTURAS_PEDIDOS(trs)
        COLA_VENTAS_FACTURAS_REMITOS(trs)

        COLA_ASIENTOS_TESORERIA(trs)
        COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        COLA_ASIENTOS_TESORERIA_IMPUTACIONES(trs)
        COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(trs)
        COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(trs)
        COLA_ASIENTOS_TESORERIA_VALES_COMPRA(trs)

        ' This runs after all fourteen steps, including those that did nothing because their
        ' stored version was already at or above 1292.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        ' This is reached only if no step or version call threw; otherwise the creations remain
        ' uncommitted.
        trs.Commit()
    End Sub


    ''' <summary>
    ''' Example of the gate: if SELECT_VERSION returns 1291, then 1291 &lt; 1292, so the table is
    ''' created and registered. If it returns 1292 or 1300, nothing runs.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS") < numero_version Then
            ' CREATE receives trs so that the new table and its registry entry commit together.
            oCOLA_VENTAS_FACTURAS.CREATE(trs)
            ' This records the oVERSION source-code constants, not numero_version and
            ' fecha_version. The value SELECT_VERSION later reads for this name is therefore
            ' whatever those constants hold.
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' The comparison is strict, so a stored version equal to numero_version leaves the table
    ''' untouched.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_ERRORES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ERRORES") < numero_version Then
            oCOLA_VENTAS_FACTURAS_ERRORES.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_ERRORES", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' The name in the version check and the name in the INSERT must match. Otherwise the version
    ''' read and the version written refer to different entries.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_FACTURAS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_FACTURAS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_FACTURAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ITEMS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_ITEMS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_ITEMS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_PEDIDOS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_PEDIDOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_REMITOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_REMITOS") < numero_version Then
            oCOLA_VENTAS_FACTURAS_REMITOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_REMITOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' This is the first treasury table. It is created before the five tables named after it.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' This is the final table step; after it, ACTUALIZAR runs the version bookkeeping.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA") < numero_version Then
            oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
            ' This is the last registry insert in the update, still inside the shared transaction.
            oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub


End Class
