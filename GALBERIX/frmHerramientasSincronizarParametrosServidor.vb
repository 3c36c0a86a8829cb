' Pulls the weighed-item code settings (prefix, length, data type and decimals) for the current
' CUIT record from the central server's CUIT table into the local one. It then confirms the change
' with a message. Each setting is read from the server and written locally in a single statement,
' one setting after another.
Imports Fenix_Datos_GT
Imports Fenix_Encripta_Lib.Module1
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientasSincronizarParametrosServidor


    Private Sub cmdLongitudCodigoPLUs_Click(sender As Object, e As EventArgs) Handles cmdCopiarLONGITUD_CODIGO_PESABLES.Click
        '2022/10/22
        oTABLA_CUITS.UPDATE_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT, oSERVIDOR_CENTRAL_TABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT))
        oTABLA_CUITS.UPDATE_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT, oSERVIDOR_CENTRAL_TABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT))
        oTABLA_CUITS.UPDATE_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT, oSERVIDOR_CENTRAL_TABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT))
        '2025/09/17
        oTABLA_CUITS.UPDATE_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT, oSERVIDOR_CENTRAL_TABLA_CUITS.SELECT_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT))
        ' The length shown is read back from the local table after the update, so the message
        ' reports what was actually stored.
        oMessageBox.MostrarInformacion("El parámetro ha sido establecido desde el servidor central al valor: " & oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT).ToString, "HERRAMIENTAS > Sincronizar parámetros con servidor.")
    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape goes through the exit button's handler, so closing works the same way either way.
    ''' </summary>
    Private Sub frmHerramientasSincronizarParametrosServidor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '2025/11/02
        If e.KeyCode = Keys.Escape Then SalirToolStripButton1_Click(sender, e)
    End Sub
End Class
