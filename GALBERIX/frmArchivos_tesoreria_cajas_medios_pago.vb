''' <summary>
''' Lets the user choose which payment methods belong to the cash box given by PARAMETRO_NUMERO,
''' which the caller sets before showing the form. Load lists every payment method for the current
''' REGISTRO_CUIT, ticks those already linked and binds them to the grid. Saving replaces all links
''' for that box in one transaction, and CANCELADO reports whether a save happened.
''' </summary>
Public Class frmArchivos_tesoreria_cajas_medios_pago

    ''' <summary>
    ''' Only a completed save sets this to False, so Escape, Cancelar or any other close reads as
    ''' cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True 'asumo que cancelado... salvo que se grabe..
    Public PARAMETRO_NUMERO As System.Int16

    Private TABLA_CAJAS_MEDIOS_PAGO As New DataSetArchivos_cajas_medios_pago.TABLA_CAJAS_MEDIOS_PAGODataTable

    Private Sub frmArchivos_cajas_medios_pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using ADAPTER As New SqlClient.SqlDataAdapter(oTABLA_MEDIOS_PAGO.SQL & " WHERE TABLA_MEDIOS_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ADAPTER.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ADAPTER.Fill(TABLA_CAJAS_MEDIOS_PAGO)
        End Using

        'antes de mostrar los datos grabados en la base.. recorrer la TABLA_MEDIOS_PAGO y determinar cuales medios de pagos han sido asignados..

        For Each oRow As DataSetArchivos_cajas_medios_pago.TABLA_CAJAS_MEDIOS_PAGORow In TABLA_CAJAS_MEDIOS_PAGO
            ' CHECKED starts false on every loaded row, so only methods with a saved link for this
            ' box appear ticked.
            If oTABLA_CAJAS_MEDIOS_PAGO.EXISTE(PARAMETRO_NUMERO, oRow.CODIGO) Then
                oRow.CHECKED = True
            End If
        Next

        ' With auto-generation off, the grid shows only its predefined columns, not every column
        ' of the table.
        dg.AutoGenerateColumns = False

        Dim oBindingSource As New BindingSource

        oBindingSource.DataSource = TABLA_CAJAS_MEDIOS_PAGO
        oBindingSource.Sort = "CODIGO"

        dg.DataSource = oBindingSource

        ' A nonzero SELECT_NUMERO_LOCAL makes the grid read-only, but Grabar still rewrites the
        ' links from the unchanged rows.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            dg.ReadOnly = True
        End If

    End Sub

    Private Sub frmArchivos_cajas_medios_pago_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : cmdCancelar_Click(sender, e)
            Case Keys.F12 : cmdGrabar_Click(sender, e)
        End Select
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Using SQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            SQL.Open()

            Dim TRANSACTION As SqlClient.SqlTransaction = SQL.BeginTransaction()

            'primero limpio....

            Using oCMD As New SqlClient.SqlCommand("DELETE FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", TRANSACTION.Connection, TRANSACTION)
                oCMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oCMD.Parameters.AddWithValue("@NUMERO", CInt(PARAMETRO_NUMERO))
                oCMD.ExecuteNonQuery()
            End Using

            For Each oRow As DataSetArchivos_cajas_medios_pago.TABLA_CAJAS_MEDIOS_PAGORow In TABLA_CAJAS_MEDIOS_PAGO
                If oRow.CHECKED Then
                    oTABLA_CAJAS_MEDIOS_PAGO.INSERT(TRANSACTION, PARAMETRO_NUMERO, oRow.CODIGO)
                End If
            Next

            ' Until this commit, an exception leaves the delete and inserts uncommitted, and they
            ' roll back when the connection is disposed.
            TRANSACTION.Commit()

        End Using
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        CANCELADO = False

        ' Hiding rather than closing keeps the instance alive so the caller can still read
        ' CANCELADO.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
