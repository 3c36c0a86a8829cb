' A modal dialog that edits the list of invoice lines charged against a delivery note. On load it
' copies each caller row into IMPUTACIONES_FACTURAS and fills in that line's date, numbers, code,
' description and unit from the database. The grid shows the table through a sorted BindingSource.
' Rows can be added through a child dialog, have their quantity changed through another, or be
' removed. Accept (button or F12) and Cancel only set CANCELADO and hide the form, so the caller
' reads CANCELADO and IMPUTACIONES_FACTURAS afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.oVENTAS_FACTURAS_ITEMS
Imports Fenix_Datos_GT.oTIPO_UNIDAD_MEDIDA
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_remitos_dialogo_imputar_facturas
    ''' <summary>
    ''' Starts True, so the result counts as cancelled unless cmdAceptar_Click runs.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_NUMERO_CLIENTE As Int64
    ''' <summary>
    ''' Must be set before the form is shown, because Load iterates it.
    ''' </summary>
    Public PARAMETRO_DATATABLE_VENTAS_REMITOS_FACTURAS As DataSetVENTAS_REMITOS.VENTAS_REMITOS_FACTURASDataTable

    ''' <summary>
    ''' Result table for the caller; it is also handed by reference to the add dialog.
    ''' </summary>
    Public IMPUTACIONES_FACTURAS As New DataSetMovimientos_ventas_remitos_imputar_facturas.IMPUTACIONES_FACTURASDataTable

    Dim bsImputaciones_facturas As New BindingSource

    Sub New()
        InitializeComponent()

        bsImputaciones_facturas.DataSource = IMPUTACIONES_FACTURAS
        ' The grid order depends only on these columns, not on the order rows are added.
        bsImputaciones_facturas.Sort = "FECHA, NUMERO1, NUMERO2, RENGLON_FACTURA"
        ' Only the designer columns appear, including the key columns that
        ' ModificarToolStripButton1_Click reads by name.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsImputaciones_facturas
    End Sub

    Private Sub frmMovimientos_ventas_remitos_dialogo_imputar_facturas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 behaves exactly like pressing Aceptar.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos1_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Each caller row gets its own connection and query.
        For Each parametro_ventas_remitos_facturas In PARAMETRO_DATATABLE_VENTAS_REMITOS_FACTURAS
            Dim imputacion_factura_row = IMPUTACIONES_FACTURAS.NewIMPUTACIONES_FACTURASRow

            imputacion_factura_row.NUMERO_LOCAL_FACTURA = parametro_ventas_remitos_facturas.NUMERO_LOCAL_FACTURA
            imputacion_factura_row.REGISTRO_FACTURA = parametro_ventas_remitos_facturas.REGISTRO_FACTURA
            imputacion_factura_row.RENGLON_FACTURA = parametro_ventas_remitos_facturas.RENGLON_FACTURA
            imputacion_factura_row.CANTIDAD = parametro_ventas_remitos_facturas.CANTIDAD

            Using cn1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cn1.Open()
                ' COMPLETA LOS DATOS DEL ITEM DE LA FACTURA
                Dim mSQL1 = "SELECT VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS_ITEMS.CODIGO, VENTAS_FACTURAS_ITEMS.DESCRIPCION, VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA " &
                        "FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT " &
                                        "AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL " &
                                        "AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " &
                                         "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA " &
                        "WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT" &
                            " AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL" &
                            " AND VENTAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO" &
                            " AND VENTAS_FACTURAS_ITEMS.RENGLON = @RENGLON"
                Using cm1 As New SqlCommand(mSQL1, cn1)
                    cm1.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm1.Parameters.AddWithValue("@NUMERO_LOCAL", parametro_ventas_remitos_facturas.NUMERO_LOCAL_FACTURA)
                    cm1.Parameters.AddWithValue("@REGISTRO", parametro_ventas_remitos_facturas.REGISTRO_FACTURA)
                    ' RENGLON_FACTURA is passed as an Integer parameter.
                    cm1.Parameters.AddWithValue("@RENGLON", CInt(parametro_ventas_remitos_facturas.RENGLON_FACTURA))
                    Dim dr1 = cm1.ExecuteReader
                    ' The read result is not tested, so if no item matches, the Item reads below
                    ' raise an exception.
                    dr1.Read()
                    imputacion_factura_row.FECHA = dr1.Item("FECHA")
                    imputacion_factura_row.NUMERO1 = dr1.Item("NUMERO1")
                    imputacion_factura_row.NUMERO2 = dr1.Item("NUMERO2")
                    imputacion_factura_row.CODIGO = dr1.Item("codigo").ToString
                    imputacion_factura_row.DESCRIPCION = dr1.Item("descripcion").ToString
                    imputacion_factura_row.TIPO_UNIDAD_MEDIDA = dr1.Item("tipo_unidad_medida")
                    ' UNIDAD_MEDIDA comes through the LEFT JOIN; when the unit type has no match,
                    ' DBNull.ToString gives an empty string.
                    imputacion_factura_row.UNIDAD_MEDIDA = dr1.Item("unidad_medida").ToString
                    dr1.Close()
                End Using
            End Using

            imputacion_factura_row.CANTIDAD = parametro_ventas_remitos_facturas.CANTIDAD

            ' The table's key is number, register and line, so a repeated line among the caller
            ' rows raises a ConstraintException here.
            IMPUTACIONES_FACTURAS.AddIMPUTACIONES_FACTURASRow(imputacion_factura_row)

        Next

        ' Refreshes the row count after the whole copy.
        Totaliza()
    End Sub

    Private Sub AgregarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarTodosToolStripButton.Click
        ' Uses the child form's default instance; the Dispose at the end makes the next use create
        ' a fresh one.
        With frmMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar

            .PARAMETRO_NUMERO_CLIENTE = PARAMETRO_NUMERO_CLIENTE
            .PARAMETRO_IMPUTACIONES_FACTURAS = IMPUTACIONES_FACTURAS

            .ShowDialog()


            If .CANCELADO = False Then
                ' Only rows returned by an accepted child dialog are copied in.
                For Each row In .IMPUTACIONES_FACTURAS
                    Dim nuevo_row = IMPUTACIONES_FACTURAS.NewIMPUTACIONES_FACTURASRow

                    nuevo_row.NUMERO_LOCAL_FACTURA = row.NUMERO_LOCAL_FACTURA
                    nuevo_row.REGISTRO_FACTURA = row.REGISTRO_FACTURA
                    nuevo_row.RENGLON_FACTURA = row.RENGLON_FACTURA

                    ' Each display field is filled by its own helper call rather than by the
                    ' joined query used in Load.
                    nuevo_row.FECHA = SELECT_FECHA(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA)
                    nuevo_row.NUMERO1 = SELECT_NUMERO1(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA)
                    nuevo_row.NUMERO2 = SELECT_NUMERO2(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA)
                    nuevo_row.CODIGO = SELECT_ITEMS_CODIGO(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA, row.RENGLON_FACTURA)
                    nuevo_row.DESCRIPCION = SELECT_ITEMS_DESCRIPCION(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA, row.RENGLON_FACTURA)
                    nuevo_row.TIPO_UNIDAD_MEDIDA = SELECT_ITEMS_TIPO_UNIDAD_MEDIDA(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA, row.RENGLON_FACTURA)
                    nuevo_row.UNIDAD_MEDIDA = SELECT_ITEMS_DESCRIPCION_UNIDAD_MEDIDA(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA, row.RENGLON_FACTURA)

                    nuevo_row.CANTIDAD = row.CANTIDAD
                    ' TIPO_ITEM_STOCK is filled only on this path.
                    nuevo_row.TIPO_ITEM_STOCK = oVENTAS_FACTURAS_ITEMS.SELECT_TIPO_ITEM_STOCK(row.NUMERO_LOCAL_FACTURA, row.REGISTRO_FACTURA, row.RENGLON_FACTURA)

                    ' A line already in the table raises a ConstraintException because of the
                    ' three-column key.
                    IMPUTACIONES_FACTURAS.AddIMPUTACIONES_FACTURASRow(nuevo_row)
                Next

                Totaliza()
            End If

            .Dispose()
        End With
    End Sub

    Private Sub Totaliza()
        ' Rows.Count includes rows marked Deleted, which is why BorrarToolStripButton_Click calls
        ' AcceptChanges before it.
        RegistrosToolStripStatusLabel2.Text = IMPUTACIONES_FACTURAS.Rows.Count.ToString
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hide keeps the form and its public fields alive for the caller to read.
        Hide()
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Hide()
    End Sub

    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The casts match the parameter types of the key lookup: Byte, Int32 and Int16.
            Dim numero_local = CType(dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
            Dim registro = CType(dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Int32)
            Dim renglon = CType(dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value, Int16)
            ' Finds the row by its primary key, so edits go to the table row whatever the grid's
            ' sort order.
            Dim row = IMPUTACIONES_FACTURAS.FindByNUMERO_LOCAL_FACTURAREGISTRO_FACTURARENGLON_FACTURA(numero_local, registro, renglon)

            With frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar
                ' Only register and line are passed; the local number is not.
                .PARAMETRO_REGISTRO_FACTURA = row.REGISTRO_FACTURA
                .PARAMETRO_RENGLON_FACTURA = row.RENGLON_FACTURA
                .ShowDialog()
                If .cancelado = False Then
                    ' Decimal.Parse uses the current culture, and text that does not parse raises
                    ' a FormatException.
                    row.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        ' Selected rows are removed first; the current row is used only when nothing is selected.
        If dg.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In dg.SelectedRows
                ' Removing a bound grid row deletes the underlying DataRow through the
                ' BindingSource.
                dg.Rows.Remove(row)
            Next
        Else
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            Else
                dg.Rows.Remove(dg.CurrentRow)
            End If
        End If

        ' Commits the deletions, which takes Deleted rows out of the table so that the caller and
        ' Totaliza no longer see them. It also marks every remaining row Unchanged.
        IMPUTACIONES_FACTURAS.AcceptChanges()
        Totaliza()
    End Sub
End Class
