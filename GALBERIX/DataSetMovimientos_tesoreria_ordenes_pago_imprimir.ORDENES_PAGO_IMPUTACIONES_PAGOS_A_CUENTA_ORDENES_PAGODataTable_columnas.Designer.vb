Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnTIPO_FORMA_EMISION As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnNUMERO1 As Global.System.Data.DataColumn
        
        Private columnNUMERO2 As Global.System.Data.DataColumn
        
        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnCALLE As Global.System.Data.DataColumn
        
        Private columnNUMERO_CASA As Global.System.Data.DataColumn
        
        Private columnPISO As Global.System.Data.DataColumn
        
        Private columnDPTO As Global.System.Data.DataColumn
        
        Private columnLOCALIDAD As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnIMPORTE_FACTURAS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_OTROS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_RETENCIONES As Global.System.Data.DataColumn
        
        Private columnANULADO As Global.System.Data.DataColumn
        
        Private columnF_ALTA As Global.System.Data.DataColumn
        
        Private columnF_MODI As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        Private columnNUMERO_CIERRE_CAJA As Global.System.Data.DataColumn
        
        Private columnNUMERO_CAJA As Global.System.Data.DataColumn
        
        Private columnFLAG_ARCHIVAR As Global.System.Data.DataColumn
        
        Private columnFECHA_ANULADO As Global.System.Data.DataColumn
        
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        
        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn
        
        Private columnNOMBRE_PROVINCIA As Global.System.Data.DataColumn
        
        Private columnTEXTO_BUSCAR As Global.System.Data.DataColumn
        
        Private columnNOMBRE_PROVEEDOR As Global.System.Data.DataColumn
        
        Private columnSALDO_ADELANTO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_TIPO_FORMA_EMISION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnCARACTER_ANULADO As Global.System.Data.DataColumn
        
        Private columnMONTO_FACTURAS As Global.System.Data.DataColumn
        
        Private columnMONTO_PAGO_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnMONTO_OTROS As Global.System.Data.DataColumn
        
        Private columnMONTO_TOTAL As Global.System.Data.DataColumn
        
        Private columnMONTO_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_CAJA As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChanged As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowDeleting As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowDeleted As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow(ByVal row As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow( _
                    ByVal REGISTRO_CUIT As Integer,  _
                    ByVal REGISTRO As Integer,  _
                    ByVal TIPO_FORMA_EMISION As Byte,  _
                    ByVal FECHA As Date,  _
                    ByVal NUMERO1 As Integer,  _
                    ByVal NUMERO2 As Integer,  _
                    ByVal CODIGO_IMPUTACION As String,  _
                    ByVal NUMERO_PROVEEDOR As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal TIPO_DOCUMENTO As Short,  _
                    ByVal NUMERO_DOCUMENTO As String,  _
                    ByVal CALLE As String,  _
                    ByVal NUMERO_CASA As String,  _
                    ByVal PISO As String,  _
                    ByVal DPTO As String,  _
                    ByVal LOCALIDAD As String,  _
                    ByVal CP As String,  _
                    ByVal CODIGO_PROVINCIA As Short,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal IMPORTE_FACTURAS As Decimal,  _
                    ByVal IMPORTE_OTROS As Decimal,  _
                    ByVal IMPORTE_PAGO_A_CUENTA As Decimal,  _
                    ByVal IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Decimal,  _
                    ByVal IMPORTE_TOTAL As Decimal,  _
                    ByVal IMPORTE_PAGO_A_CUENTA_IMPUTADO As Decimal,  _
                    ByVal IMPORTE_RETENCIONES As Decimal,  _
                    ByVal ANULADO As Boolean,  _
                    ByVal F_ALTA As Date,  _
                    ByVal F_MODI As Date,  _
                    ByVal USUARIO As String,  _
                    ByVal NUMERO_CIERRE_CAJA As Integer,  _
                    ByVal NUMERO_CAJA As Short,  _
                    ByVal FLAG_ARCHIVAR As Boolean,  _
                    ByVal FECHA_ANULADO As Date,  _
                    ByVal TIPO_MONEDA As Short,  _
                    ByVal COTIZACION_MONEDA As Decimal,  _
                    ByVal NOMBRE_PROVINCIA As String,  _
                    ByVal TEXTO_BUSCAR As String,  _
                    ByVal NOMBRE_PROVEEDOR As String,  _
                    ByVal SALDO_ADELANTO As Decimal,  _
                    ByVal DESCRIPCION_TIPO_FORMA_EMISION As String,  _
                    ByVal DESCRIPCION_TIPO_DOCUMENTO As String,  _
                    ByVal CARACTER_ANULADO As String,  _
                    ByVal MONTO_FACTURAS As Decimal,  _
                    ByVal MONTO_PAGO_A_CUENTA As Decimal,  _
                    ByVal MONTO_IMPUTACIONES_PAGOS_A_CUENTA As Decimal,  _
                    ByVal MONTO_OTROS As Decimal,  _
                    ByVal MONTO_TOTAL As Decimal,  _
                    ByVal MONTO_PAGO_A_CUENTA_IMPUTADO As Decimal,  _
                    ByVal DESCRIPCION_CAJA As String) As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
            Dim rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow = CType(Me.NewRow,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP, CODIGO_PROVINCIA, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, ANULADO, F_ALTA, F_MODI, USUARIO, NUMERO_CIERRE_CAJA, NUMERO_CAJA, FLAG_ARCHIVAR, FECHA_ANULADO, TIPO_MONEDA, COTIZACION_MONEDA, NOMBRE_PROVINCIA, TEXTO_BUSCAR, NOMBRE_PROVEEDOR, SALDO_ADELANTO, DESCRIPCION_TIPO_FORMA_EMISION, DESCRIPCION_TIPO_DOCUMENTO, CARACTER_ANULADO, MONTO_FACTURAS, MONTO_PAGO_A_CUENTA, MONTO_IMPUTACIONES_PAGOS_A_CUENTA, MONTO_OTROS, MONTO_TOTAL, MONTO_PAGO_A_CUENTA_IMPUTADO, DESCRIPCION_CAJA}
            rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow.ItemArray = columnValuesArray
            Me.Rows.Add(rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
            Return rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRO(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer) As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO}),ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable = CType(MyBase.Clone,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_FORMA_EMISION = MyBase.Columns("TIPO_FORMA_EMISION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnCALLE = MyBase.Columns("CALLE")
            Me.columnNUMERO_CASA = MyBase.Columns("NUMERO_CASA")
            Me.columnPISO = MyBase.Columns("PISO")
            Me.columnDPTO = MyBase.Columns("DPTO")
            Me.columnLOCALIDAD = MyBase.Columns("LOCALIDAD")
            Me.columnCP = MyBase.Columns("CP")
            Me.columnCODIGO_PROVINCIA = MyBase.Columns("CODIGO_PROVINCIA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_FACTURAS = MyBase.Columns("IMPORTE_FACTURAS")
            Me.columnIMPORTE_OTROS = MyBase.Columns("IMPORTE_OTROS")
            Me.columnIMPORTE_PAGO_A_CUENTA = MyBase.Columns("IMPORTE_PAGO_A_CUENTA")
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
            Me.columnIMPORTE_RETENCIONES = MyBase.Columns("IMPORTE_RETENCIONES")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnNUMERO_CIERRE_CAJA = MyBase.Columns("NUMERO_CIERRE_CAJA")
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnFLAG_ARCHIVAR = MyBase.Columns("FLAG_ARCHIVAR")
            Me.columnFECHA_ANULADO = MyBase.Columns("FECHA_ANULADO")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
            Me.columnNOMBRE_PROVINCIA = MyBase.Columns("NOMBRE_PROVINCIA")
            Me.columnTEXTO_BUSCAR = MyBase.Columns("TEXTO_BUSCAR")
            Me.columnNOMBRE_PROVEEDOR = MyBase.Columns("NOMBRE_PROVEEDOR")
            Me.columnSALDO_ADELANTO = MyBase.Columns("SALDO_ADELANTO")
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION = MyBase.Columns("DESCRIPCION_TIPO_FORMA_EMISION")
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnCARACTER_ANULADO = MyBase.Columns("CARACTER_ANULADO")
            Me.columnMONTO_FACTURAS = MyBase.Columns("MONTO_FACTURAS")
            Me.columnMONTO_PAGO_A_CUENTA = MyBase.Columns("MONTO_PAGO_A_CUENTA")
            Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("MONTO_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnMONTO_OTROS = MyBase.Columns("MONTO_OTROS")
            Me.columnMONTO_TOTAL = MyBase.Columns("MONTO_TOTAL")
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("MONTO_PAGO_A_CUENTA_IMPUTADO")
            Me.columnDESCRIPCION_CAJA = MyBase.Columns("DESCRIPCION_CAJA")
        End Sub
        
    End Class
    
End Class
