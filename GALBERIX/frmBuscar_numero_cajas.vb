' Shows a modal list of cash registers for the current REGISTRO_CUIT, optionally limited to the
' user's local number, and returns the number the user picks. oBuscar_numero_cajas.Buscar must set
' NUMERO_CAJA and PARAMETRO_FILTRAR_NUMERO_LOCAL on the form's default instance before ShowDialog,
' because the Load event reads them to fill and preselect the list. Clicking a row, or pressing
' Enter or F12, writes the chosen number into NUMERO_CAJA and clears CANCELADO. Escape or Cancel
' sets CANCELADO. Either path hides the form, and Buscar then reads both fields and disposes the
' form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_numero_cajas

    ''' <summary>
    ''' Starts True, so closing the window without choosing a row is reported as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the number to preselect on entry and the chosen number on exit.
    ''' </summary>
    Public NUMERO_CAJA As Int16
    Public PARAMETRO_FILTRAR_NUMERO_LOCAL As Boolean 'Si es verdadero trae solo las cajas del numero local del usuario logado

    Private Sub frmBuscarVendedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PoblarLista()
    End Sub

    Sub PoblarLista()
        Dim sSQL1 As String
        Dim dtDatos1 As DataTable
        Dim dr1 As DataRow

        ' Clearing first lets the list be refilled without duplicating rows.
        lv.Items.Clear()

        If PARAMETRO_FILTRAR_NUMERO_LOCAL = False Then
            sSQL1 = "SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO"
            Using sd1 As New SqlDataAdapter(sSQL1, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sd1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dtDatos1 = New DataTable()
                sd1.Fill(dtDatos1)

                Dim i As Integer
                For i = 0 To dtDatos1.Rows.Count - 1
                    dr1 = dtDatos1.Rows(i)

                    With dr1
                        Dim lvItemX As ListViewItem
                        ' The first column is blank with image 0, so NUMERO lands in SubItems(1),
                        ' the column that lv_Click parses.
                        lvItemX = lv.Items.Add("", 0)
                        lvItemX.SubItems.Add(dr1.Item("NUMERO").ToString)
                        lvItemX.SubItems.Add(dr1.Item("DESCRIPCION").ToString)

                        'indica si es el elemento a seleccionar
                        If Me.NUMERO_CAJA = CShort(dr1.Item("NUMERO")) Then
                            lvItemX.Selected = True
                            lvItemX.Focused = True
                            lvItemX.EnsureVisible()
                        End If
                    End With

                Next
            End Using
        Else
            ' Same query and fill as the other branch, with an extra filter on NUMERO_LOCAL.
            sSQL1 = "SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL ORDER BY NUMERO"
            Using sd1 As New SqlDataAdapter(sSQL1, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sd1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                sd1.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", oGT_META_DATOS.SELECT_NUMERO_LOCAL())
                dtDatos1 = New DataTable()
                sd1.Fill(dtDatos1)

                Dim i As Integer
                For i = 0 To dtDatos1.Rows.Count - 1
                    dr1 = dtDatos1.Rows(i)

                    With dr1
                        Dim lvItemX As ListViewItem
                        lvItemX = lv.Items.Add("", 0)
                        lvItemX.SubItems.Add(dr1.Item("NUMERO").ToString)
                        lvItemX.SubItems.Add(dr1.Item("DESCRIPCION").ToString)

                        'indica si es el elemento a seleccionar
                        If Me.NUMERO_CAJA = CShort(dr1.Item("NUMERO")) Then
                            lvItemX.Selected = True
                            lvItemX.Focused = True
                            lvItemX.EnsureVisible()
                        End If
                    End With

                Next
            End Using
        End If

        ' If no row matched NUMERO_CAJA, the first row is selected so that Enter or F12 always has
        ' a target.
        If lv.Items.Count > 0 And lv.SelectedItems.Count = 0 Then
            lv.Items(0).Selected = True
        End If

    End Sub

    Private Sub frmBuscarVendedores_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F12 Then
            ' F12 goes through lv_Click, which shows an error instead of closing when no row is
            ' selected.
            lv_Click(sender, e)
        Else
            If e.KeyCode = Windows.Forms.Keys.Escape Then
                CANCELADO = True
                Me.Hide()
            End If
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.Click

        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione una opción.", "Buscar caja.", "", Nothing)
            Exit Sub
        End If

        ' The text of column 1 is parsed back to a number, for example "7" becomes 7.
        NUMERO_CAJA = Int16.Parse(lv.SelectedItems(0).SubItems(1).Text)
        CANCELADO = False
        ' Hide rather than Close, so ShowDialog returns while the fields stay readable by Buscar.
        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F12 Then
            ' Unlike the form-level F12, Enter with no selection does nothing here.
            If lv.SelectedItems.Count > 0 Then
                lv_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub chkActivos_CheckedChanged(sender As Object, e As EventArgs)
        PoblarLista()
    End Sub

    Private Sub chkNoactivos_CheckedChanged(sender As Object, e As EventArgs)
        PoblarLista()
    End Sub
End Class

Class oBuscar_numero_cajas

    ''' <summary>
    ''' Keeps the result of the last call.
    ''' </summary>
    Public Shared NUMERO As Int16

    Public Shared Function Buscar(ByVal filtrar_numero_local As Boolean, Optional ByVal numero_predeterminado As Int16 = 0) As Int16

        ' Refers to the form's default instance, so the fields set here are the ones that Load
        ' reads.
        With frmBuscar_numero_cajas
            .NUMERO_CAJA = numero_predeterminado
            .PARAMETRO_FILTRAR_NUMERO_LOCAL = filtrar_numero_local
            .ShowDialog()

            If Not .CANCELADO Then
                NUMERO = .NUMERO_CAJA
            Else
                ' Nothing for an Int16 is 0, so a cancel cannot be told apart from a register
                ' numbered 0.
                NUMERO = Nothing
            End If

            ' After Dispose, the next call gets a fresh default instance with CANCELADO set back
            ' to True.
            .Dispose()
        End With

        ' Brings this process back to the foreground once the dialog has closed.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return NUMERO
    End Function

End Class
