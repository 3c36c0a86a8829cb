''' <summary>
''' The company's active accounting period (TABLA_CUITS.FECHA_CONTABLE, MM/yyyy): purchase invoices
''' dated in an earlier period are refused, and new ones take it as their accounting date. An empty
''' period leaves every period open.
''' </summary>
Public Class frmArchivos_establecer_fecha_contable

    ''' <summary>True unless Aceptar saved the period.</summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_establecer_fecha_contable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPeriodo.Text = oTABLA_CUITS.SELECT_FECHA_CONTABLE(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        txtPeriodo.SelectAll()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' "  /" is the empty mask.
        Dim periodo As Object = DBNull.Value
        If txtPeriodo.Text <> "  /" Then
            If Not PeriodoOk(txtPeriodo.Text) Then
                oMessageBox.MostrarError("Período incorrecto.", "ARCHIVOS > CONTABILIDAD > Establecer fecha contable", "", Nothing)
                txtPeriodo.Focus()
                Exit Sub
            End If
            periodo = txtPeriodo.Text
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET FECHA_CONTABLE = @FECHA_CONTABLE WHERE REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@FECHA_CONTABLE", periodo)
                cmd.Parameters.AddWithValue("@REGISTRO", mDB.REGISTRO_CUIT)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
