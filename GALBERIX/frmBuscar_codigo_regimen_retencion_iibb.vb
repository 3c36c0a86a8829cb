' A modal picker that lists the IIBB retention regime codes configured for the current CUIT, each
' with its payment method description. Load fills the list and preselects the row whose code
' matches PARAMETRO_CODIGO_REGIMEN. Confirming by click, Enter or F12 writes the chosen code back
' to that field and clears CANCELADO. Escape or the cancel button leaves CANCELADO set. The form
' hides instead of closing, so the caller can still read both fields after ShowDialog returns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_codigo_regimen_retencion_iibb

    ''' <summary>
    ''' Starts as True, so any exit other than a confirmed selection reads as a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the code to preselect when the form opens, and is replaced by the chosen code on
    ''' confirmation.
    ''' </summary>
    Public PARAMETRO_CODIGO_REGIMEN As String
    Dim ToolStripButtons() As ToolStripButton

    Private Sub frmMovimientos_tesoreria_ordenes_pago_codigo_regimen_ganancias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'llenamos la lista
        Using con As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            con.Open()

            ' Lists only rows with a non-empty regime code for the current CUIT, ordered by
            ' payment method code rather than by regime code.
            Using da As New SqlDataAdapter("
         SELECT 
         TABLA_MEDIOS_PAGO_RETENCION_IIBB.CODIGO_REGIMEN, 
         TABLA_MEDIOS_PAGO.DESCRIPCION
         FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB 
         INNER JOIN TABLA_MEDIOS_PAGO ON
         TABLA_MEDIOS_PAGO.REGISTRO_CUIT = TABLA_MEDIOS_PAGO_RETENCION_IIBB.REGISTRO_CUIT AND
         TABLA_MEDIOS_PAGO.CODIGO = TABLA_MEDIOS_PAGO_RETENCION_IIBB.CODIGO 
         WHERE 
         TABLA_MEDIOS_PAGO_RETENCION_IIBB.REGISTRO_CUIT = @REGISTRO_CUIT AND
         TABLA_MEDIOS_PAGO_RETENCION_IIBB.CODIGO_REGIMEN <> ''
         ORDER BY TABLA_MEDIOS_PAGO_RETENCION_IIBB.CODIGO
         ", con)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                Dim dt As New DataTable
                da.Fill(dt)

                With dt
                    For i = 0 To .Rows.Count - 1
                        Dim lvi As ListViewItem
                        ' The first column stays blank, so the regime code sits in subitem 1,
                        ' which lv_Click reads back.
                        lvi = lv.Items.Add("")
                        lvi.SubItems.Add(.Rows(i)("CODIGO_REGIMEN").ToString)
                        lvi.SubItems.Add(.Rows(i)("DESCRIPCION").ToString)

                        If .Rows(i)("CODIGO_REGIMEN").ToString = PARAMETRO_CODIGO_REGIMEN Then
                            lvi.Selected = True
                            lvi.Focused = True
                            lvi.EnsureVisible()
                        End If
                    Next
                End With

            End Using
        End Using


        ' If no row matched the parameter (for example an empty one), the first row is selected so
        ' Enter or F12 work at once.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

    End Sub

    Private Sub frmMovimientos_tesoreria_ordenes_pago_codigo_regimen_ganancias_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' With no row selected, the shared click handler shows an error instead of closing.
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.")
        Else
            PARAMETRO_CODIGO_REGIMEN = lv.SelectedItems(0).SubItems(1).Text
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        ' Inside the list, a keypress with nothing selected is ignored, so no error message
        ' appears.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
