Imports System.Data.SqlClient
Imports Fenix_Datos_GT
''' <summary>
''' Upgrade step 1172 gives each CUIT its own AFIP retention counter.
''' </summary>
Public Class oVERSION1172
    Private Shared trs As SqlTransaction
    Const numero_version = 1172
    Const fecha_version = #11/10/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TABLA_CUITS(trs)



        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            'Antes de agregar la columna NUMERO_RETENCION_AFIP, voy a proceder a buscar el último número de comprobante de RET AFIP para GT GENERAL (que seria el registro 1)
            'Así hacerle el upasate correcto
            Dim uLastNumber As Integer
            ' ISNULL turns "no points of sale for REGISTRO 1" into 0. Example: stored numbers 15
            ' and 42 give 42.
            Using cmd As New SqlCommand("SELECT ISNULL(MAX(NUMERO_RETENCION_AFIP), 0) FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = 1", trs.Connection, trs)
                uLastNumber = cmd.ExecuteScalar()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD NUMERO_RETENCION_AFIP INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' All CUITs start at 0. Only REGISTRO 1 then takes the number carried over, so the
            ' other CUITs begin a fresh count.
            Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET NUMERO_RETENCION_AFIP = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET NUMERO_RETENCION_AFIP = @NUMERO_RETENCION_AFIP WHERE REGISTRO = 1", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@NUMERO_RETENCION_AFIP", uLastNumber)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub



End Class
