' Lets the user pick one budget from the central database and leaves its local number and record
' in the shared fields NUMERO_LOCAL and REGISTRO, which callers read after Buscar returns. A
' filter form supplies a WHERE fragment. Matching budgets for the current REGISTRO_CUIT are loaded
' with the descriptions of their VAT condition, province and sale condition, then shown in a
' second form's grid. Finding nothing or cancelling the results form returns to the filter form,
' and cancelling the filter form ends the search with both fields at 0.
Imports System.Data.SqlClient

Class oBuscar_ventas_presupuestos
    ' ************************************************************************************************
    ' Permite la visualización de todos los presupuestos realizados en el 
    ' sistema.
    ' ************************************************************************************************

    Public Shared NUMERO_LOCAL As Byte
    ''' <summary>
    ''' Together with NUMERO_LOCAL, this is set to the chosen budget or to 0 on either cancel, and
    ''' since both are shared, each call overwrites the previous result.
    ''' </summary>
    Public Shared REGISTRO As Integer

    Public Shared Sub Buscar()
        ' ************************************************************************************************
        ' DECLARACIONES
        ' ************************************************************************************************
        Dim Resultado As Boolean = False

        ' ************************************************************************************************
        ' Búsqueda del presupuesto a mostrar o modificar
        ' ************************************************************************************************
        Do
            ' Resultado turns True only on a selection or a filter cancel, so an empty search or a
            ' cancelled results form keeps the loop going.
            With frmBuscar_ventas_presupuestos1
                .ShowDialog()

                If Not .cancelado Then

                    ' ************************************************************************************************
                    ' Búsqueda de los presupuestos que cumplan con las condiciones
                    ' ************************************************************************************************
                    Using CONEXION_CENTRAL As New SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                        CONEXION_CENTRAL.Open()

                        ' The inner join drops budgets whose CONDICION_IVA has no row in
                        ' TIPOS_CONDICION_IVA_CLIENTES. The left joins keep budgets without a
                        ' matching province or sale condition, leaving those descriptions empty.
                        ' The filter's .SQL_WHERE is joined after an AND, so it must be a complete
                        ' condition.
                        Using TABLA As New SqlDataAdapter("SELECT VENTAS_PRESUPUESTOS.*, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA FROM (((VENTAS_PRESUPUESTOS INNER JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_PRESUPUESTOS.CONDICION_IVA) LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = VENTAS_PRESUPUESTOS.CODIGO_PROVINCIA) LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = VENTAS_PRESUPUESTOS.CONDICION_VENTA) WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE, CONEXION_CENTRAL)
                            Dim Tabla_Ventas As New DataTable
                            TABLA.Fill(Tabla_Ventas)

                            ' An empty result shows a notice and skips the results form, and
                            ' Resultado stays False, so the filter form opens again.
                            If Tabla_Ventas.Rows.Count > 0 Then
                                ' ************************************************************************************************
                                '  Configuramos el formulario
                                ' ************************************************************************************************
                                With frmBuscar_ventas_presupuestos2
                                    ' Cargamos el BindingSource con los datos encontrados
                                    Dim BS As New BindingSource
                                    BS.DataSource = Tabla_Ventas
                                    ' The rows appear by date, then by NUMERO1 and NUMERO2, and
                                    ' these columns come from VENTAS_PRESUPUESTOS.*.
                                    BS.Sort = "FECHA, NUMERO1, NUMERO2"
                                    ' With automatic columns off, the grid shows only the columns
                                    ' already defined on it, not every joined column.
                                    .dg.AutoGenerateColumns = False
                                    .dg.DataSource = BS

                                    ' --------------------------------------------------------------------------------
                                    ' Configuramos el formulario
                                    .ShowDialog()

                                    ' --------------------------------------------------------------------------------
                                    ' Verificamos que no se haya cancelado la búsqueda.
                                    If Not .CANCELADO Then
                                        NUMERO_LOCAL = .NUMERO_LOCAL
                                        REGISTRO = .REGISTRO
                                        Resultado = True
                                    Else
                                        ' Cancelling the results form clears the shared fields but
                                        ' leaves Resultado False, so the user is taken back to the
                                        ' filter form.
                                        NUMERO_LOCAL = 0
                                        REGISTRO = 0
                                    End If

                                    .Dispose()
                                End With
                            Else
                                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Using
                    End Using
                Else
                    Resultado = True
                    NUMERO_LOCAL = 0
                    REGISTRO = 0
                End If

                ' Disposing the default form instance makes the next pass of the loop get a new
                ' filter form, so nothing entered in this pass carries over.
                .Dispose()
            End With
        Loop While Resultado = False
    End Sub

End Class
