''' <summary>
''' Lists one supplier's non-cancelled purchase orders, within an optional date range, so the user
''' can tick which ones to take. The refresh button fills
''' DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA from two queries, drops orders the caller
''' already holds in PARAMETRO_DATASET_ORDENES_COMPRA, and binds the sorted table to the grid. The
''' caller sets NUMERO_PROVEEDOR and PARAMETRO_DATASET_ORDENES_COMPRA before a refresh, since both
''' feed it. After the form hides, the caller reads CANCELADO and the ticked rows from the public
''' dataset.
''' </summary>
Public Class frmMovimientos_compras_facturas_ordenes_compra1_lista
    ''' <summary>
    ''' Only Aceptar sets this to False, so any other way of leaving the form counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_REGISTRO As Integer = 0
    Public PARAMETRO_DATASET_ORDENES_COMPRA As DataSetMovimientos_compras_facturas_ordenes_compra
    ''' <summary>
    ''' Holds the rows shown in the grid; their CHECKED column records the user's choices.
    ''' </summary>
    Public DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA As New DataSetMovimientos_compras_facturas_ordenes_compra

    Private Sub ActualizarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        Dim MNU_fecha_desde As Date
        Dim MNU_fecha_hasta As Date

        'FECHA DESDE ---------------------------------------------------------------------------------------------------
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, MNU_fecha_desde) = False Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPRAS > ORDENES DE COMPRA > Actualzar", "", Nothing)

                txtFecha_desde.Focus()

                Exit Sub
            End If
        Else
            ' Nothing for a Date is its minimum value; the check before building the filter reads
            ' that value as "no bound".
            MNU_fecha_desde = Nothing
        End If

        'FECHA HASTA----------------------------------------------------------------------------------------------------
        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, MNU_fecha_hasta) = False Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPRAS > ORDENES DE COMPRA > Actualzar", "", Nothing)

                txtFecha_hasta.Focus()

                Exit Sub
            End If
        Else
            MNU_fecha_hasta = Nothing
        End If

        'FILTRO -------------------------------------------------------------------------------------------------------

        Dim MNU_filtro As String = ""

        If MNU_fecha_desde <> Nothing Then
            ' The yyyyMMdd text needs no separators, so the comparison does not depend on regional
            ' date settings.
            MNU_filtro = MNU_filtro & " AND COMPRAS_ORDENES_COMPRA.FECHA >= '" & Format(MNU_fecha_desde, "yyyyMMdd") & "'"
        End If

        If MNU_fecha_hasta <> Nothing Then
            MNU_filtro = MNU_filtro & " AND COMPRAS_ORDENES_COMPRA.FECHA <= '" & Format(MNU_fecha_hasta, "yyyyMMdd") & "'"
        End If

        ' With no bounds, "1 = 1" keeps the trailing "AND " in the query valid; otherwise
        ' Substring(5) drops the leading " AND ", so " AND A AND B" becomes "A AND B".
        If MNU_filtro = "" Then
            MNU_filtro = "1 = 1"
        Else
            MNU_filtro = MNU_filtro.Substring(5)
        End If

        'INGRESADOS ------------------------------------------------------------------------------------------------------------------------------------------------------------------------

        Dim MNU_SQL As String = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.ANULADO = 0 AND COMPRAS_ORDENES_COMPRA.NUMERO_PROVEEDOR = " & Me.NUMERO_PROVEEDOR & " AND NOT EXISTS (SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT AND COMPRAS_FACTURAS_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA.REGISTRO) AND EXISTS (SELECT * FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT AND COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO = COMPRAS_ORDENES_COMPRA.REGISTRO AND COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD > 0) AND " & MNU_filtro

        ' Selects orders of the current REGISTRO_CUIT and supplier that are not cancelled, not yet
        ' linked in COMPRAS_FACTURAS_ORDENES_COMPRA, and have at least one item with CANTIDAD
        ' above zero.
        Using DA As New SqlClient.SqlDataAdapter(MNU_SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' The table is cleared first so only the current range is listed; with REGISTRO as key,
            ' a later Fill refreshes rows already present instead of adding duplicates.
            DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Clear()
            DA.Fill(DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA)
        End Using

        'INGRESADOS YA TOMADOS ----------------------------------------------------------------------------------------------------------------------------------------------------------------

        MNU_SQL = oCOMPRAS_ORDENES_COMPRA.SQL & " WHERE COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_ORDENES_COMPRA.ANULADO = 0 AND COMPRAS_ORDENES_COMPRA.NUMERO_PROVEEDOR = " & Me.NUMERO_PROVEEDOR & " AND EXISTS (SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT AND COMPRAS_FACTURAS_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA.REGISTRO) AND " & MNU_filtro

        ' Adds the orders that are already linked, with no item-quantity check. The table is not
        ' cleared in between, so the grid lists both sets.
        Using DA As New SqlClient.SqlDataAdapter(MNU_SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DA.Fill(DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA)
        End Using

        'QUITO LOS YA CARGADOS --------------------------------------------------------------------------------------------------------------------------------------

        For Each ROW As DataRow In PARAMETRO_DATASET_ORDENES_COMPRA.ORDENES_COMPRA.Rows
            ' Each order the caller already holds is looked up by key; FindByREGISTRO returns
            ' Nothing when it is not listed. Removing it keeps the same order from being offered
            ' twice.
            Dim ROW2 As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow = DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.FindByREGISTRO(CInt(ROW("REGISTRO")))

            If ROW2 IsNot Nothing Then
                DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Rows.Remove(ROW2)
            End If
        Next

        'ORDENO -----------------------------------------------------------------------------------------------------------------------------------------------

        Dim MNU_BINDING_SOURCE As New BindingSource

        MNU_BINDING_SOURCE.DataSource = DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA
        ' The BindingSource sorts by date, then NUMERO1 and NUMERO2, without reordering the
        ' table's rows.
        MNU_BINDING_SOURCE.Sort = "FECHA, NUMERO1, NUMERO2"

        ' Only the columns defined on the grid are shown, not every column of the table.
        dg.AutoGenerateColumns = False
        dg.DataSource = MNU_BINDING_SOURCE
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' Commits a pending checkbox edit, so the last click reaches CHECKED before the caller
        ' reads the rows.
        If dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If

        Me.CANCELADO = False
        ' Hiding rather than closing keeps the form and its dataset readable by the caller.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        ' Selecting all lets typing replace the whole masked date.
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub dtpFecha_desde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpFecha_desde.CloseUp
        ' Writes the picked date as dd/MM/yyyy, which the refresh then checks with TryParse.
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub dtpFecha_hasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        ' Ticks every row now in the table, whichever query loaded it.
        For Each row As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA 'QUE SE CARGARON DESDE EL SQL SERVER
            row.CHECKED = True
        Next
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        ' Clears the tick on every row now in the table.
        For Each row As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA 'QUE SE CARGARON DESDE EL SQL SERVER
            row.CHECKED = False
        Next
    End Sub

End Class
