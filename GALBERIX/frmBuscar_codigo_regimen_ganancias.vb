' Shows the retention regimes stored for the current REGISTRO_CUIT as a pick list and hands the
' chosen regime code back to the caller. The caller sets PARAMETRO_CODIGO_REGIMEN before showing
' the form, and Load preselects the matching row or else the first row. A click, Enter or F12
' accepts and stores the code with CANCELADO False. Escape or Cancel leave CANCELADO True. Every
' path hides the form rather than closing it, so the caller can still read both fields afterwards.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Imports System.Data.Common
Imports System.Security.Cryptography
Public Class frmBuscar_codigo_regimen_ganancias
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts True so that a form dismissed without an explicit choice reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Used both ways: on input it picks the preselected row, and on accept it is overwritten with
    ''' the chosen code.
    ''' </summary>
    Public PARAMETRO_CODIGO_REGIMEN As Integer
    Dim ToolStripButtons() As ToolStripButton

    Private Sub frmMovimientos_tesoreria_ordenes_pago_codigo_regimen_ganancias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Using cnDatos As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnDatos.Open()
            Using sdaDatos As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", cnDatos)
                sdaDatos.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim dt As New DataTable
                sdaDatos.Fill(dt)
                ' Column 0 is left blank, so the code sits in SubItems(1); lv_Click parses that
                ' index.
                For i As Int32 = 0 To dt.Rows.Count - 1
                    Dim ITEM As ListViewItem
                    ITEM = lv.Items.Add("")
                    ITEM.SubItems.Add(dt.Rows(i)("CODIGO_REGIMEN").ToString)
                    ITEM.SubItems.Add(dt.Rows(i)("CONCEPTO_RETENCION").ToString)
                    If CInt(dt.Rows(i)("CODIGO_REGIMEN")) = PARAMETRO_CODIGO_REGIMEN Then
                        ITEM.Selected = True
                        ITEM.Focused = True
                        ITEM.EnsureVisible()
                    End If
                Next
            End Using
        End Using
        ' Fallback selection: with a parameter of 0 and no regime 0, row one is selected.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

    End Sub

    Private Sub frmMovimientos_tesoreria_ordenes_pago_codigo_regimen_ganancias_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' Unlike lv_KeyDown, this path does not check the selection first, so an empty list
            ' shows the error message.
            lv_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub lv_Click(sender As System.Object, e As System.EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing)
            Exit Sub
        Else
            PARAMETRO_CODIGO_REGIMEN = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)
            CANCELADO = False
            Me.Hide()
        End If

    End Sub

    Private Sub lv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
