' Creates thirteen queue tables in one transaction: seven for the sales-invoice queue (associated
' vouchers, errors, invoices, taxes, items, orders, delivery notes) and six for the treasury-entry
' queue (header, third-party cheques, imputations, debit cards, credit cards, purchase vouchers).
' Each private step reads the table's registry version, calls the matching data-layer CREATE and
' then inserts a registry row. Only after all of them does ACTUALIZAR stamp version 1290 and add a
' history row. Commit is reached only if no step threw, so a partial run leaves nothing committed.
Imports System.Data.SqlClient

Public Class oVERSION1290
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1290
    Private Shared fecha_version As DateTime = #10/20/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' Every step below receives this same transaction, so the table creations, registry rows
        ' and version stamp belong to one unit of work.
        trs = cnn.BeginTransaction

        Call COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(trs)
        Call COLA_VENTAS_FACTURAS_ERRORES(trs)
        Call COLA_VENTAS_FACTURAS_FACTURAS(trs)
        Call COLA_VENTAS_FACTURAS_IMPUESTOS(trs)
        Call COLA_VENTAS_FACTURAS_ITEMS(trs)
        Call COLA_VENTAS_FACTURAS_PEDIDOS(trs)
        Call COLA_VENTAS_FACTURAS_REMITOS(trs)

        ' The treasury group starts here; its six steps follow the same guard-create-register
        ' pattern as the invoice group above.
        Call COLA_ASIENTOS_TESORERIA(trs)
        Call COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        Call COLA_ASIENTOS_TESORERIA_IMPUTACIONES(trs)
        Call COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(trs)
        Call COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(trs)
        Call COLA_ASIENTOS_TESORERIA_VALES_COMPRA(trs)

        ' The stamp comes after all thirteen table steps, so within this transaction the database
        ' version reads 1290 only once every step has returned.
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        ' Reached only if no command or data-layer call above raised an exception.
        trs.Commit()
    End Sub

    ''' <summary>
    ''' This is the pattern of every step in the file. A registry version below 1290, for example
    ''' 1289, triggers CREATE and a registry INSERT; a version of 1290 or more skips both.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS") < numero_version Then
            ' No physical-existence check precedes CREATE, so only the registry version keeps the
            ' table from being created twice.
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
            ' The registry row gets the source-code version constants rather than numero_version,
            ' and later update steps compare their own numbers against that stamp.
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Error table of the invoice queue, guarded and registered like the step above.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_ERRORES(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ERRORES") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_ERRORES.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_ERRORES", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Queued invoice headers, created under the same registry guard.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_FACTURAS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_FACTURAS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_FACTURAS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_FACTURAS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Tax lines of queued invoices.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_IMPUESTOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Item lines of queued invoices.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ITEMS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_ITEMS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_ITEMS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Links between queued invoices and orders.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_PEDIDOS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Links between queued invoices and delivery notes; this is the last of the invoice group.
    ''' </summary>
    Private Shared Sub COLA_VENTAS_FACTURAS_REMITOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_REMITOS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_REMITOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_VENTAS_FACTURAS_REMITOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Header table of queued treasury entries, guarded and registered like the invoice tables.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Third-party cheques attached to queued treasury entries.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Imputations of queued treasury entries.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Debit-card details of queued treasury entries.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Credit-card details of queued treasury entries.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    ''' <summary>
    ''' Last table step; when it returns, ACTUALIZAR moves on to stamping the database version.
    ''' </summary>
    Private Shared Sub COLA_ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA") < numero_version Then
            Call Fenix_Datos_GT.oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COLA_ASIENTOS_TESORERIA_VALES_COMPRA", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub
End Class
