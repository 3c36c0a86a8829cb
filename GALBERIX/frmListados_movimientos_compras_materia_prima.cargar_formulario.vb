' Sets up a form that lists raw-material purchase movements. On load it positions the window and
' fills the date range with the current calendar year. Escape goes through the exit button's
' handler, and changing tabs goes through the refresh button's handler. The supplier list comes
' from a grouped query over the weighbridge-ticket subquery, keeping only producer-type suppliers.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

    Private Sub frmListados_movimientos_compras_materia_prima_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub frmListados_movimientos_compras_materia_prima_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' Outside MDI mode the window takes a fixed size and opens 110 pixels below the menu
            ' form, aligned with its left edge.
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' Defaults the range to the whole current year, for example 01/01/YYYY to 31/12/YYYY.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

        txtCodigo_materia_prima.Focus()

    End Sub

    Private Sub CLEAR_LISTVIEWS()
        lvProveedores.Items.Clear()
        lvCuadrilleros.Items.Clear()
        lvChacra.Items.Clear()
        lvMeses.Items.Clear()
    End Sub

    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc.SelectedIndexChanged
        ActualizarToolStripButton1_Click(sender, e)
    End Sub

    Private Sub PoblarProveedores()
        lvProveedores.Items.Clear()

        ' Grouping by both number and name shows each supplier once, but a number that has two
        ' different names appears once per name.
        Dim sql As String = "SELECT TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR" &
            " FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" &
            " WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & TIPO_PROVEEDOR.PRODUCTOR &
            " GROUP BY TIQUES_BASCULA.NUMERO_PROVEEDOR, TIQUES_BASCULA.NOMBRE_PROVEEDOR" &
            " ORDER BY TIQUES_BASCULA.NOMBRE_PROVEEDOR"
        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            For rw As Integer = 0 To dt.Rows.Count - 1
                ' Each row gets an empty first cell, then the number and name, and starts checked.
                Dim itmx As ListViewItem = lvProveedores.Items.Add("")
                itmx.SubItems.Add(dt.Rows(rw).Item("NUMERO_PROVEEDOR").ToString)
                itmx.SubItems.Add(dt.Rows(rw).Item("NOMBRE_PROVEEDOR").ToString)
                itmx.Checked = True
            Next
        End Using
    End Sub

End Class
