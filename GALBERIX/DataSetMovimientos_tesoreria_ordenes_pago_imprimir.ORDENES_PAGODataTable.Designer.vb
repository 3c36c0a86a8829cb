Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ORDENES_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGORow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ORDENES_PAGORowDeleted As ORDENES_PAGORowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddORDENES_PAGORow(ByVal row As ORDENES_PAGORow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddORDENES_PAGORow( _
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
                    ByVal DESCRIPCION_CAJA As String) As ORDENES_PAGORow
            Dim rowORDENES_PAGORow As ORDENES_PAGORow = CType(Me.NewRow,ORDENES_PAGORow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP, CODIGO_PROVINCIA, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, ANULADO, F_ALTA, F_MODI, USUARIO, NUMERO_CIERRE_CAJA, NUMERO_CAJA, FLAG_ARCHIVAR, FECHA_ANULADO, TIPO_MONEDA, COTIZACION_MONEDA, NOMBRE_PROVINCIA, TEXTO_BUSCAR, NOMBRE_PROVEEDOR, SALDO_ADELANTO, DESCRIPCION_TIPO_FORMA_EMISION, DESCRIPCION_TIPO_DOCUMENTO, CARACTER_ANULADO, MONTO_FACTURAS, MONTO_PAGO_A_CUENTA, MONTO_IMPUTACIONES_PAGOS_A_CUENTA, MONTO_OTROS, MONTO_TOTAL, MONTO_PAGO_A_CUENTA_IMPUTADO, DESCRIPCION_CAJA}
            rowORDENES_PAGORow.ItemArray = columnValuesArray
            Me.Rows.Add(rowORDENES_PAGORow)
            Return rowORDENES_PAGORow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRO(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer) As ORDENES_PAGORow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO}),ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGODataTable = CType(MyBase.Clone,ORDENES_PAGODataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGODataTable()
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTIPO_FORMA_EMISION = New Global.System.Data.DataColumn("TIPO_FORMA_EMISION", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_FORMA_EMISION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnCALLE = New Global.System.Data.DataColumn("CALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALLE)
            Me.columnNUMERO_CASA = New Global.System.Data.DataColumn("NUMERO_CASA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CASA)
            Me.columnPISO = New Global.System.Data.DataColumn("PISO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPISO)
            Me.columnDPTO = New Global.System.Data.DataColumn("DPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPTO)
            Me.columnLOCALIDAD = New Global.System.Data.DataColumn("LOCALIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALIDAD)
            Me.columnCP = New Global.System.Data.DataColumn("CP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCP)
            Me.columnCODIGO_PROVINCIA = New Global.System.Data.DataColumn("CODIGO_PROVINCIA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_PROVINCIA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_FACTURAS = New Global.System.Data.DataColumn("IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_FACTURAS)
            Me.columnIMPORTE_OTROS = New Global.System.Data.DataColumn("IMPORTE_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_OTROS)
            Me.columnIMPORTE_PAGO_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA)
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO)
            Me.columnIMPORTE_RETENCIONES = New Global.System.Data.DataColumn("IMPORTE_RETENCIONES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_RETENCIONES)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnF_MODI = New Global.System.Data.DataColumn("F_MODI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_MODI)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnNUMERO_CIERRE_CAJA = New Global.System.Data.DataColumn("NUMERO_CIERRE_CAJA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE_CAJA)
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnFLAG_ARCHIVAR = New Global.System.Data.DataColumn("FLAG_ARCHIVAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG_ARCHIVAR)
            Me.columnFECHA_ANULADO = New Global.System.Data.DataColumn("FECHA_ANULADO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_ANULADO)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnCOTIZACION_MONEDA = New Global.System.Data.DataColumn("COTIZACION_MONEDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA)
            Me.columnNOMBRE_PROVINCIA = New Global.System.Data.DataColumn("NOMBRE_PROVINCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVINCIA)
            Me.columnTEXTO_BUSCAR = New Global.System.Data.DataColumn("TEXTO_BUSCAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTO_BUSCAR)
            Me.columnNOMBRE_PROVEEDOR = New Global.System.Data.DataColumn("NOMBRE_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVEEDOR)
            Me.columnSALDO_ADELANTO = New Global.System.Data.DataColumn("SALDO_ADELANTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_ADELANTO)
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_FORMA_EMISION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_FORMA_EMISION)
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnCARACTER_ANULADO = New Global.System.Data.DataColumn("CARACTER_ANULADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARACTER_ANULADO)
            Me.columnMONTO_FACTURAS = New Global.System.Data.DataColumn("MONTO_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_FACTURAS)
            Me.columnMONTO_PAGO_A_CUENTA = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA)
            Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("MONTO_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnMONTO_OTROS = New Global.System.Data.DataColumn("MONTO_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_OTROS)
            Me.columnMONTO_TOTAL = New Global.System.Data.DataColumn("MONTO_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_TOTAL)
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO)
            Me.columnDESCRIPCION_CAJA = New Global.System.Data.DataColumn("DESCRIPCION_CAJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CAJA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnREGISTRO_CUIT, Me.columnREGISTRO}, true))
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnCODIGO_IMPUTACION.MaxLength = 14
            Me.columnNOMBRE.MaxLength = 50
            Me.columnNUMERO_DOCUMENTO.MaxLength = 15
            Me.columnCALLE.MaxLength = 50
            Me.columnNUMERO_CASA.MaxLength = 6
            Me.columnPISO.MaxLength = 5
            Me.columnDPTO.MaxLength = 5
            Me.columnLOCALIDAD.MaxLength = 50
            Me.columnCP.MaxLength = 6
            Me.columnDESCRIPCION.MaxLength = 160
            Me.columnUSUARIO.MaxLength = 30
            Me.columnNOMBRE_PROVINCIA.MaxLength = 20
            Me.columnTEXTO_BUSCAR.ReadOnly = true
            Me.columnTEXTO_BUSCAR.MaxLength = 288
            Me.columnNOMBRE_PROVEEDOR.MaxLength = 50
            Me.columnSALDO_ADELANTO.ReadOnly = true
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION.MaxLength = 60
            Me.columnDESCRIPCION_TIPO_DOCUMENTO.MaxLength = 40
            Me.columnCARACTER_ANULADO.ReadOnly = true
            Me.columnCARACTER_ANULADO.MaxLength = 1
            Me.columnMONTO_FACTURAS.ReadOnly = true
            Me.columnMONTO_PAGO_A_CUENTA.ReadOnly = true
            Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA.ReadOnly = true
            Me.columnMONTO_OTROS.ReadOnly = true
            Me.columnMONTO_TOTAL.ReadOnly = true
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO.ReadOnly = true
            Me.columnDESCRIPCION_CAJA.ReadOnly = true
            Me.columnDESCRIPCION_CAJA.MaxLength = 63
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewORDENES_PAGORow() As ORDENES_PAGORow
            Return CType(Me.NewRow,ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGORow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ORDENES_PAGORowChangedEvent) Is Nothing) Then
                RaiseEvent ORDENES_PAGORowChanged(Me, New ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ORDENES_PAGORowChangingEvent) Is Nothing) Then
                RaiseEvent ORDENES_PAGORowChanging(Me, New ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ORDENES_PAGORowDeletedEvent) Is Nothing) Then
                RaiseEvent ORDENES_PAGORowDeleted(Me, New ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ORDENES_PAGORowDeletingEvent) Is Nothing) Then
                RaiseEvent ORDENES_PAGORowDeleting(Me, New ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGORow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
