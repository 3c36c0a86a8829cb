Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' Picks one active company (TABLA_CUITS) for the station. The caller reads CANCELADO and
''' PARAMETRO_REGISTRO after ShowDialog, so the form hides rather than closes.
''' </summary>
Public Class frmBuscar_cuit

    ''' <summary>
    ''' Starts True, so closing the window without Aceptar counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_REGISTRO As Integer

    Dim dtCUITS As New DataTable
    Dim bsEmpresas As New BindingSource

    Private Sub frmBuscar_cuit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                ' Same rows as the company administration screen: only active companies.
                Using da As New SqlDataAdapter("SELECT REGISTRO, CUIT, NOMBRE, CUIT + ' ' + NOMBRE AS TEXTO_BUSCAR FROM TABLA_CUITS WHERE ACTIVO = 1", cn)
                    da.Fill(dtCUITS)
                End Using
            End Using
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo leer la tabla de empresas.", "Seleccionar CUIT", ex, Nothing)
        End Try

        bsEmpresas.DataSource = dtCUITS
        bsEmpresas.Sort = "NOMBRE"
        dg.DataSource = bsEmpresas
        If dg.Columns.Contains("TEXTO_BUSCAR") Then
            dg.Columns("TEXTO_BUSCAR").Visible = False
        End If
        If dg.Columns.Contains("REGISTRO") Then
            dg.Columns("REGISTRO").Visible = False
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' The typed text matches either the CUIT or the name; quotes are doubled for the filter.
        If txtBuscar.Text = "" Then
            bsEmpresas.RemoveFilter()
        Else
            bsEmpresas.Filter = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If bsEmpresas.Current Is Nothing Then
            MessageBox.Show("Seleccione una empresa.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        PARAMETRO_REGISTRO = CInt(CType(bsEmpresas.Current, DataRowView)("REGISTRO"))
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub dg_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        If e.RowIndex >= 0 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
