' Brings a database to version 1425. ACTUALIZAR opens one transaction on the caller's open
' connection and runs the TIPOS_COMPROBANTE step. It then writes the global version and a history
' row holding the running application's product version, and commits. If any call throws, Commit
' is never reached.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1425

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1425
    Private Shared fecha_version As Date = #12/29/2022#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TIPOS_COMPROBANTE(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)
        ' For example, a table recorded at 1424 gets the insert. At 1425 or later the step is
        ' skipped, but the global version is still written.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then

            ' There is no existence check here. Only the version guard prevents inserting SUELDOS
            ' a second time, so TIPOS_COMPROBANTE must reach 1425 in the same transaction.
            oTIPOS_COMPROBANTE.INSERT(trs, eTIPO_COMPROBANTE.SUELDOS, "SUELDOS", True, True, True, True, "SS", "X",
                                      "SUELDOS", True, eTIPO_COMPROBANTE_ORIGEN.EMISION, eTIPO_COMPROBANTE.SIN_NUMERO,
                                      False, False, False, False, False)

            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If
    End Sub


End Class
