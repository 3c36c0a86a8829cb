''' <summary>
''' Asks the day for the fiscal printer's weekly report. The caller reads CANCELADO and txtFecha
''' (day first, as the culture reads it) after ShowDialog.
''' </summary>
Public Class frmHerramientas_impresoras_fiscales_reporte_semanal_epson_pide_fecha

    ''' <summary>
    ''' Stays True unless a valid date was accepted.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmHerramientas_impresoras_fiscales_reporte_semanal_epson_pide_fecha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If txtFecha.Text = "  /  /" Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If Not Date.TryParse(txtFecha.Text, fecha) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Close()
    End Sub
End Class
