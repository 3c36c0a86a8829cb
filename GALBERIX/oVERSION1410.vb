Imports Fenix_Datos_GT

''' <summary>
''' Upgrade step 1410 creates the payment-order withholding types table and the supplier withholding
''' exceptions table.
''' </summary>
Public Class oVERSION1410
    Private Shared trs As SqlClient.SqlTransaction

    REM 2025/10 - Agrega campo a las tablas IMPUESTOS... Y agrega nuevas tablas y campos para ordenes de pago
    Private Shared numero_version As Integer = 1410
    Private Shared fecha_version As Date = #12/01/2022#
    'ESTE SCRIPT CORRESPONDE A "Release_188_TMK_Excepciones_Retencion_Ordenes_Pago_10_10_2025.sql"

    Private Shared comentarios As String = ""

    ''' <summary>
    ''' ACTUALIZAR CONTIENE LAS SENTENCIAS SQL NECESARIAS
    ''' PARA LEVANTAR UNA VERSION FUNCIONAL DEL SISTEMA
    ''' </summary>
    ''' <param name="cnn"></param>
    ''' <remarks></remarks>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        ' Both creates and the version update share this transaction. Nothing is committed unless
        ' every step returns.
        trs = cnn.BeginTransaction

        TIPOS_RETENCION_ORDENES_PAGO(trs)
        TABLA_PROVEEDORES_EXCEPCIONES_RETENCION(trs)


        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub


    Private Shared Sub TABLA_PROVEEDORES_EXCEPCIONES_RETENCION(ByVal trs As SqlClient.SqlTransaction)
        ' Skipped once the table is registered at or above 1410, so a rerun does not create it
        ' twice.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PROVEEDORES_EXCEPCIONES_RETENCION") < numero_version Then
            oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.CREATE(trs)
            ' The table is registered with the source-code version constants, not numero_version.
            oGT_TABLAS.INSERT(trs, "TABLA_PROVEEDORES_EXCEPCIONES_RETENCION", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub TIPOS_RETENCION_ORDENES_PAGO(ByVal trs As SqlClient.SqlTransaction)
        ' Same guard as the exceptions table: the CREATE runs only while the registered version is
        ' below 1410.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_RETENCION_ORDENES_PAGO") < numero_version Then
            oTIPOS_RETENCION_ORDENES_PAGO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIPOS_RETENCION_ORDENES_PAGO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

End Class
