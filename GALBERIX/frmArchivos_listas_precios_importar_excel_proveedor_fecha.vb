' Asks for the date to stamp on imported prices. It defaults to today, accepts only dd/MM/yyyy or
' d/M/yyyy, and rewrites the text in its two-digit form before hiding.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_precios_importar_excel_proveedor_fecha

    ' The caller reads txtFecha when CANCELADO is False.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_listas_precios_importar_excel_proveedor_fecha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A date the caller set before showing the form is kept.
        If txtFecha.Text.Trim = "" Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If Not Date.TryParseExact(txtFecha.Text.Trim, {"dd/MM/yyyy", "d/M/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then
            oMessageBox.MostrarError("Fecha incorrecta.", "ARCHIVOS > LISTAS DE PRECIOS > FECHA DE LOS PRECIOS", "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If
        ' The importing form reads this text back with DateTime.Parse.
        txtFecha.Text = Format(fecha, "dd/MM/yyyy")
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
