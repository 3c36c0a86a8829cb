' Lets the user pick one Z closing of the points of sale through two dialogs and returns its
' record number. A filter form supplies a WHERE fragment. The rows of PUNTOS_VENTAS_CIERRES_Z for
' the current REGISTRO_CUIT that match it are loaded into a second form's grid, and the record
' chosen there is returned. Cancelling the results form goes back to the filter form, while
' cancelling the filter form ends with 0.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Module mBuscar_cierre_z

    Function BuscarPV_TIQUETZ() As Integer
        Dim Registro As Integer
        Dim Terminado As Boolean = False

        Do
            ' --------------------------------------------------------------------------------
            ' Búsqueda del registro a mostrar o modificar.
            ' --------------------------------------------------------------------------------
            With frmBuscar_ventas_factura1
                .ShowDialog()

                ' Only a confirmed filter runs the query, and .SQL_WHERE is appended after an AND,
                ' so it has to be a complete condition on its own.
                If Not .CANCELADO Then

                    Using CONEXION As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CONEXION.Open()

                        ' --------------------------------------------------------------------------------
                        ' Buscamos los cierres Z que cumplen la condición de búsqueda
                        ' --------------------------------------------------------------------------------
                        Using TABLA As New SqlDataAdapter("SELECT PUNTOS_VENTAS_CIERRES_Z.* FROM PUNTOS_VENTAS_CIERRES_Z WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & .SQL_WHERE, CONEXION)
                            Dim Tabla_Ventas As New DataTable
                            TABLA.Fill(Tabla_Ventas)

                            With frmBuscar_ventas_factura2
                                ' --------------------------------------------------------------------------------
                                ' Cargamos el BindingSource con los datos encontrados
                                ' --------------------------------------------------------------------------------
                                Dim BS As New BindingSource
                                BS.DataSource = Tabla_Ventas
                                ' The sort uses columns of PUNTOS_VENTAS_CIERRES_Z, so the rows
                                ' appear by date, then by NUMERO1 and NUMERO2.
                                BS.Sort = "FECHA, NUMERO1, NUMERO2"
                                ' With automatic columns off, the grid shows only the columns
                                ' already defined on it.
                                .dg.AutoGenerateColumns = False
                                .dg.DataSource = BS

                                ' --------------------------------------------------------------------------------
                                ' Configuramos el formulario
                                .ShowDialog()

                                ' --------------------------------------------------------------------------------
                                ' Verificamos que no se haya cancelado la búsqueda.
                                If Not .CANCELADO Then
                                    ' Terminado is set only here and on the filter cancel, so
                                    ' cancelling the results form keeps the loop running and
                                    ' reopens the filter form.
                                    Registro = .REGISTRO
                                    Terminado = True
                                End If

                                .Dispose()
                            End With
                        End Using
                    End Using
                Else
                    Terminado = True
                    Registro = 0
                End If

                ' Disposing the default form instance makes the next pass of the loop get a new
                ' one, so nothing entered in this pass carries over.
                .Dispose()
            End With
            ' --------------------------------------------------------------------------------
        Loop While Terminado = False

        Return Registro
    End Function

End Module
