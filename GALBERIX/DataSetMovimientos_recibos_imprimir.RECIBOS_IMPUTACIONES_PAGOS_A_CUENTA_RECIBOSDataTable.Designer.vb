Partial Public Class DataSetMovimientos_recibos_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow( _
                    ByVal REGISTRO_CUIT As Integer,  _
                    ByVal REGISTRO As Integer,  _
                    ByVal TIPO_FORMA_EMISION As Byte,  _
                    ByVal FECHA As Date,  _
                    ByVal NUMERO1 As Integer,  _
                    ByVal NUMERO2 As Integer,  _
                    ByVal CODIGO_IMPUTACION As String,  _
                    ByVal NUMERO_CLIENTE As Integer,  _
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
                    ByVal NUMERO_CAJA As Short,  _
                    ByVal NUMERO_CIERRE_CAJA As Integer,  _
                    ByVal ANULADO As Boolean,  _
                    ByVal F_ALTA As Date,  _
                    ByVal F_MODI As Date,  _
                    ByVal USUARIO As String,  _
                    ByVal FLAG_ARCHIVAR As Boolean,  _
                    ByVal IMPORTE_VALES_COMPRA As Decimal,  _
                    ByVal NUMERO_UNIDAD_NEGOCIO As Byte,  _
                    ByVal IMPORTE_ADELANTO_CTACTE As Decimal,  _
                    ByVal IMPORTE_ADELANTO_DIFERENCIA_CAMBIO As Decimal,  _
                    ByVal TIPO_MONEDA As Short,  _
                    ByVal COTIZACION_MONEDA As Decimal,  _
                    ByVal VENDEDOR_NUMERO_PROVEEDOR As Integer,  _
                    ByVal VENDEDOR_COMISION_FACTURAS As Decimal,  _
                    ByVal VENDEDOR_COMISION_ADELANTO As Decimal,  _
                    ByVal VENDEDOR_COMISION_IMPUTACION_ADELANTOS As Decimal) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
            Dim rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow = CType(Me.NewRow,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_CLIENTE, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP, CODIGO_PROVINCIA, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, IMPORTE_VALES_COMPRA, NUMERO_UNIDAD_NEGOCIO, IMPORTE_ADELANTO_CTACTE, IMPORTE_ADELANTO_DIFERENCIA_CAMBIO, TIPO_MONEDA, COTIZACION_MONEDA, VENDEDOR_NUMERO_PROVEEDOR, VENDEDOR_COMISION_FACTURAS, VENDEDOR_COMISION_ADELANTO, VENDEDOR_COMISION_IMPUTACION_ADELANTOS}
            rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
            Return rowRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRO(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO}),RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable = CType(MyBase.Clone,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable()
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
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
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
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnNUMERO_CIERRE_CAJA = MyBase.Columns("NUMERO_CIERRE_CAJA")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnFLAG_ARCHIVAR = MyBase.Columns("FLAG_ARCHIVAR")
            Me.columnIMPORTE_VALES_COMPRA = MyBase.Columns("IMPORTE_VALES_COMPRA")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
            Me.columnIMPORTE_ADELANTO_CTACTE = MyBase.Columns("IMPORTE_ADELANTO_CTACTE")
            Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO = MyBase.Columns("IMPORTE_ADELANTO_DIFERENCIA_CAMBIO")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
            Me.columnVENDEDOR_NUMERO_PROVEEDOR = MyBase.Columns("VENDEDOR_NUMERO_PROVEEDOR")
            Me.columnVENDEDOR_COMISION_FACTURAS = MyBase.Columns("VENDEDOR_COMISION_FACTURAS")
            Me.columnVENDEDOR_COMISION_ADELANTO = MyBase.Columns("VENDEDOR_COMISION_ADELANTO")
            Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS = MyBase.Columns("VENDEDOR_COMISION_IMPUTACION_ADELANTOS")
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
            Me.columnNUMERO_CLIENTE = New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CLIENTE)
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
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnNUMERO_CIERRE_CAJA = New Global.System.Data.DataColumn("NUMERO_CIERRE_CAJA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE_CAJA)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnF_MODI = New Global.System.Data.DataColumn("F_MODI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_MODI)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnFLAG_ARCHIVAR = New Global.System.Data.DataColumn("FLAG_ARCHIVAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG_ARCHIVAR)
            Me.columnIMPORTE_VALES_COMPRA = New Global.System.Data.DataColumn("IMPORTE_VALES_COMPRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_VALES_COMPRA)
            Me.columnNUMERO_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("NUMERO_UNIDAD_NEGOCIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_UNIDAD_NEGOCIO)
            Me.columnIMPORTE_ADELANTO_CTACTE = New Global.System.Data.DataColumn("IMPORTE_ADELANTO_CTACTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_ADELANTO_CTACTE)
            Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO = New Global.System.Data.DataColumn("IMPORTE_ADELANTO_DIFERENCIA_CAMBIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnCOTIZACION_MONEDA = New Global.System.Data.DataColumn("COTIZACION_MONEDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA)
            Me.columnVENDEDOR_NUMERO_PROVEEDOR = New Global.System.Data.DataColumn("VENDEDOR_NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_NUMERO_PROVEEDOR)
            Me.columnVENDEDOR_COMISION_FACTURAS = New Global.System.Data.DataColumn("VENDEDOR_COMISION_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_FACTURAS)
            Me.columnVENDEDOR_COMISION_ADELANTO = New Global.System.Data.DataColumn("VENDEDOR_COMISION_ADELANTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_ADELANTO)
            Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS = New Global.System.Data.DataColumn("VENDEDOR_COMISION_IMPUTACION_ADELANTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS)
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
            Return CType(Me.NewRow,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChanged(Me, New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent(CType(e.Row,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChanging(Me, New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent(CType(e.Row,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowDeleted(Me, New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent(CType(e.Row,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowDeleting(Me, New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent(CType(e.Row,RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow(ByVal row As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetMovimientos_recibos_imprimir = New DataSetMovimientos_recibos_imprimir()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
