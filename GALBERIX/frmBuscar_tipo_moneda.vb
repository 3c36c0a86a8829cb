' A currency picker dialog. On load it reads every currency type in code order and lists each code
' and description, leaving out the local currency when PARAMETRO_OCULTAR_MONEDA_LOCAL is set. It
' then preselects the row whose code equals PARAMETRO_TIPO, or otherwise the first row. Picking a
' row by click, Enter or F12 writes its code back to PARAMETRO_TIPO and clears CANCELADO. Escape
' or the cancel button leave CANCELADO True, and the caller reads both fields after the form
' hides.
Option Strict On
Option Explicit On


Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mDB


Public Class frmBuscar_tipo_moneda
    ''' <summary>
    ''' Starts True, so any exit other than a valid pick reports a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_TIPO As mTiposGeneral.TiposMonedaENUM
    Public PARAMETRO_OCULTAR_MONEDA_LOCAL As Boolean


    Private Sub frmBuscar_tipo_moneda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using cx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            cx.Open()

            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_MONEDA ORDER BY TIPO", cx)
                Dim dtMonedas As New DataTable
                da.Fill(dtMonedas)

                'actualiza la lista de monedas
                For x As Integer = 0 To dtMonedas.Rows.Count - 1
                    'si la moneda = a la local y si se omite, no la carga.
                    If CByte(dtMonedas.Rows(x).Item("tipo")) = MONEDA_LOCAL And PARAMETRO_OCULTAR_MONEDA_LOCAL = True Then
                        'la oculta
                    Else
                        'si no es la misma moneda, carga el registro.
                        With lv.Items.Add("")
                            ' The first column stays empty, so the code lands in SubItems(1) and
                            ' the description in SubItems(2).
                            .SubItems.Add(dtMonedas.Rows(x).Item("tipo").ToString)
                            .SubItems.Add(dtMonedas.Rows(x).Item("descripcion").ToString)
                        End With
                    End If
                Next
            End Using
        End Using

        'pone el cursor en la primera linea
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            ' This first-row default is overridden by the loop below when a row's code matches
            ' PARAMETRO_TIPO.
            lv.Items(0).Selected = True
            lv.Items(0).EnsureVisible()
        End If

        'si el tipo de moneda = a la actual del formula de formulario
        For Each lvi As ListViewItem In lv.Items
            ' For example, with PARAMETRO_TIPO equal to 2, the row whose code text is "2" becomes
            ' the only selection.
            If CByte(lvi.SubItems(1).Text) = PARAMETRO_TIPO Then
                lv.SelectedItems.Clear()
                lvi.Selected = True
                lvi.Focused = True
                lvi.EnsureVisible()
            End If
        Next
    End Sub


    Private Sub frmBuscar_tipo_moneda_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' If nothing is selected, lv_Click shows an error and the form stays open.
            Call lv_Click(sender, e) : Exit Sub
        End If

        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub


    Private Sub lv_Click(sender As Object, e As EventArgs) Handles lv.Click
        If lv.SelectedItems.Count = 0 Then MostrarError("Seleccione una opción.", "Tipo de registro de venta.", "", Nothing) : Exit Sub

        ' The code text is parsed back to a Byte and then cast to the enum.
        PARAMETRO_TIPO = CType(Byte.Parse(lv.SelectedItems(0).SubItems(1).Text), mTiposGeneral.TiposMonedaENUM)
        CANCELADO = False

        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' The selection is checked here, so keyboard picks with no row selected do nothing
            ' instead of showing the error.
            If lv.SelectedItems.Count > 0 Then
                Call lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True

        Me.Hide()
    End Sub
End Class
