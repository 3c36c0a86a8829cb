' Lets the user pick a voucher type and one of the current company's points of sale, both read
' from SQL Server into combo boxes. Load queries TIPOS_COMPROBANTE and TABLA_PUNTOS_VENTA over one
' connection and binds each result. Aceptar requires both selections and rejects a pair already
' present among the live rows of PARAMETRO_TIPOS_COMPROBANTE, which the caller must assign before
' showing the form for that check to run; the chosen values stay in the combos for the caller to
' read.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_local_comprobantes_grabar

    ' The caller adds the chosen type and point of sale when cancelado is False.
    Public cancelado As Boolean = True
    ' The rows the caller already holds: a type is set up once per point of sale.
    Public PARAMETRO_TIPOS_COMPROBANTE As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESDataTable

    Private Sub frmArchivos_parametros_local_comprobantes_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using ad As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE ORDER BY DESCRIPCION", cn)
                Dim dt As New DataTable
                ad.Fill(dt)
                ' ValueMember and DisplayMember are set before DataSource so the binding uses them
                ' from the start, making SelectedValue the TIPO column.
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                txtTipo_comprobante.DataSource = dt
            End Using
            ' The label pads the number to five digits and appends the observations. NUMERO 12
            ' with OBSERVACIONES NULL gives '00012 ', and a number longer than five digits keeps
            ' only its last five, so 123456 shows as '23456'.
            Using ad As New SqlDataAdapter("SELECT NUMERO, RIGHT('00000' + LTRIM(STR(NUMERO)), 5) + ' ' + ISNULL(OBSERVACIONES, '') AS DESCRIPCION FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", cn)
                ad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim dt As New DataTable
                ad.Fill(dt)
                txtPunto_venta.ValueMember = "NUMERO"
                txtPunto_venta.DisplayMember = "DESCRIPCION"
                txtPunto_venta.DataSource = dt
            End Using
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_comprobante.Focus()
            Exit Sub
        End If
        If txtPunto_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el punto de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPunto_venta.Focus()
            Exit Sub
        End If
        If PARAMETRO_TIPOS_COMPROBANTE IsNot Nothing Then
            For Each row As DataSetArchivos_parametros_locales_comprobantes.COMPROBANTESRow In PARAMETRO_TIPOS_COMPROBANTE.Rows
                ' Deleted rows are skipped first because reading their columns throws. The combo
                ' values are converted with CShort to compare with the row's TIPO and PUNTO_VENTA.
                If row.RowState <> DataRowState.Deleted AndAlso row.TIPO = CShort(txtTipo_comprobante.SelectedValue) AndAlso row.PUNTO_VENTA = CShort(txtPunto_venta.SelectedValue) Then
                    MessageBox.Show("Ese comprobante ya está cargado para ese punto de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
        End If
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
