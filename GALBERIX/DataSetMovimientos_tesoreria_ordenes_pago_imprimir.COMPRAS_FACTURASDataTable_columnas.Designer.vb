Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class COMPRAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURASRow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnTIPO_FORMA_EMISION As Global.System.Data.DataColumn
        
        Private columnCONDICION_IVA_EMPRESA As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnFECHA_CONTABLE As Global.System.Data.DataColumn
        
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        
        Private columnLETRA As Global.System.Data.DataColumn
        
        Private columnNUMERO1 As Global.System.Data.DataColumn
        
        Private columnNUMERO2 As Global.System.Data.DataColumn
        
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnCONDICION_IVA As Global.System.Data.DataColumn
        
        Private columnCODIGO_JURISDICCION As Global.System.Data.DataColumn
        
        Private columnNUMERO_INSCIIBB As Global.System.Data.DataColumn
        
        Private columnCONDICION_VENTA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_GRAVADO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_NO_GRAVADO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PERCEPCION_IVA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PERCEPCION_NACIONAL As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PERCEPCION_IIBB As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGO_A_CUENTA_IVA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IMPUESTOS_INTERNOS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        
        Private columnCODIGO_REGIMEN_PERCEPCION_IVA As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnTIPO_CONTROL_ENTREGA As Global.System.Data.DataColumn
        
        Private columnCODIGO_ADUANA As Global.System.Data.DataColumn
        
        Private columnCODIGO_DESTINACION As Global.System.Data.DataColumn
        
        Private columnNUMERO_DESPACHO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGADO As Global.System.Data.DataColumn
        
        Private columnNUMERO_CAEI As Global.System.Data.DataColumn
        
        Private columnFECHA_VENCE_CAEI As Global.System.Data.DataColumn
        
        Private columnFE_CODIGO_CFNC08 As Global.System.Data.DataColumn
        
        Private columnFE_CODIGO_CFNC09 As Global.System.Data.DataColumn
        
        Private columnFE_CODIGO_CFNC10 As Global.System.Data.DataColumn
        
        Private columnANULADO As Global.System.Data.DataColumn
        
        Private columnFECHA_ANULADO As Global.System.Data.DataColumn
        
        Private columnF_ALTA As Global.System.Data.DataColumn
        
        Private columnF_MODI As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        Private columnCUIT_CORREDOR As Global.System.Data.DataColumn
        
        Private columnDENOMINACION_CORREDOR As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IVA_COMISION As Global.System.Data.DataColumn
        
        Private columnSOLICITAR_REINTEGRO_IVA As Global.System.Data.DataColumn
        
        Private columnFECHA_VENCE As Global.System.Data.DataColumn
        
        Private columnFLAG_ARCHIVAR As Global.System.Data.DataColumn
        
        Private columnIMPORTE_OTROS_TRIBUTOS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IMPUESTO_TH As Global.System.Data.DataColumn
        
        Private columnNUMERO_ALMACEN As Global.System.Data.DataColumn
        
        Private columnTIPO_INTERNO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_OTROS_CREDITOS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IVA_COMPUTABLE As Global.System.Data.DataColumn
        
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        
        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event COMPRAS_FACTURASRowChanged As COMPRAS_FACTURASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event COMPRAS_FACTURASRowDeleting As COMPRAS_FACTURASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event COMPRAS_FACTURASRowDeleted As COMPRAS_FACTURASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddCOMPRAS_FACTURASRow(ByVal row As COMPRAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddCOMPRAS_FACTURASRow( _
                    ByVal REGISTRO_CUIT As Integer,  _
                    ByVal REGISTRO As Integer,  _
                    ByVal TIPO_FORMA_EMISION As Byte,  _
                    ByVal CONDICION_IVA_EMPRESA As Byte,  _
                    ByVal FECHA As Date,  _
                    ByVal FECHA_CONTABLE As Date,  _
                    ByVal TIPO_COMPROBANTE As Short,  _
                    ByVal LETRA As String,  _
                    ByVal NUMERO1 As Integer,  _
                    ByVal NUMERO2 As Integer,  _
                    ByVal NUMERO_PROVEEDOR As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal TIPO_DOCUMENTO As Short,  _
                    ByVal NUMERO_DOCUMENTO As String,  _
                    ByVal CONDICION_IVA As Byte,  _
                    ByVal CODIGO_JURISDICCION As Short,  _
                    ByVal NUMERO_INSCIIBB As String,  _
                    ByVal CONDICION_VENTA As Byte,  _
                    ByVal IMPORTE_GRAVADO As Decimal,  _
                    ByVal IMPORTE_EXENTO As Decimal,  _
                    ByVal IMPORTE_NO_GRAVADO As Decimal,  _
                    ByVal IMPORTE_IVA As Decimal,  _
                    ByVal IMPORTE_PERCEPCION_IVA As Decimal,  _
                    ByVal IMPORTE_PERCEPCION_NACIONAL As Decimal,  _
                    ByVal IMPORTE_PERCEPCION_IIBB As Decimal,  _
                    ByVal IMPORTE_PERCEPCION_MUNICIPAL As Decimal,  _
                    ByVal IMPORTE_PAGO_A_CUENTA_IVA As Decimal,  _
                    ByVal IMPORTE_IMPUESTOS_INTERNOS As Decimal,  _
                    ByVal IMPORTE_TOTAL As Decimal,  _
                    ByVal CODIGO_REGIMEN_PERCEPCION_IVA As Short,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal TIPO_CONTROL_ENTREGA As Byte,  _
                    ByVal CODIGO_ADUANA As Short,  _
                    ByVal CODIGO_DESTINACION As String,  _
                    ByVal NUMERO_DESPACHO As String,  _
                    ByVal IMPORTE_PAGADO As Decimal,  _
                    ByVal NUMERO_CAEI As String,  _
                    ByVal FECHA_VENCE_CAEI As Date,  _
                    ByVal FE_CODIGO_CFNC08 As Boolean,  _
                    ByVal FE_CODIGO_CFNC09 As Boolean,  _
                    ByVal FE_CODIGO_CFNC10 As Boolean,  _
                    ByVal ANULADO As Boolean,  _
                    ByVal FECHA_ANULADO As Date,  _
                    ByVal F_ALTA As Date,  _
                    ByVal F_MODI As Date,  _
                    ByVal USUARIO As String,  _
                    ByVal CUIT_CORREDOR As String,  _
                    ByVal DENOMINACION_CORREDOR As String,  _
                    ByVal IMPORTE_IVA_COMISION As Single,  _
                    ByVal SOLICITAR_REINTEGRO_IVA As Single,  _
                    ByVal FECHA_VENCE As Date,  _
                    ByVal FLAG_ARCHIVAR As Boolean,  _
                    ByVal IMPORTE_OTROS_TRIBUTOS As Decimal,  _
                    ByVal IMPORTE_IMPUESTO_ICLYGN As Single,  _
                    ByVal IMPORTE_IMPUESTO_TH As Single,  _
                    ByVal NUMERO_ALMACEN As Short,  _
                    ByVal TIPO_INTERNO As Byte,  _
                    ByVal IMPORTE_OTROS_CREDITOS As Decimal,  _
                    ByVal IMPORTE_IVA_COMPUTABLE As Decimal,  _
                    ByVal TIPO_MONEDA As Short,  _
                    ByVal COTIZACION_MONEDA As Decimal,  _
                    ByVal DESCRIPCION_CORTA_TIPO_COMPROBANTE As String) As COMPRAS_FACTURASRow
            Dim rowCOMPRAS_FACTURASRow As COMPRAS_FACTURASRow = CType(Me.NewRow,COMPRAS_FACTURASRow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, CONDICION_IVA_EMPRESA, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CODIGO_JURISDICCION, NUMERO_INSCIIBB, CONDICION_VENTA, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA, IMPORTE_PERCEPCION_IVA, IMPORTE_PERCEPCION_NACIONAL, IMPORTE_PERCEPCION_IIBB, IMPORTE_PERCEPCION_MUNICIPAL, IMPORTE_PAGO_A_CUENTA_IVA, IMPORTE_IMPUESTOS_INTERNOS, IMPORTE_TOTAL, CODIGO_REGIMEN_PERCEPCION_IVA, DESCRIPCION, TIPO_CONTROL_ENTREGA, CODIGO_ADUANA, CODIGO_DESTINACION, NUMERO_DESPACHO, IMPORTE_PAGADO, NUMERO_CAEI, FECHA_VENCE_CAEI, FE_CODIGO_CFNC08, FE_CODIGO_CFNC09, FE_CODIGO_CFNC10, ANULADO, FECHA_ANULADO, F_ALTA, F_MODI, USUARIO, CUIT_CORREDOR, DENOMINACION_CORREDOR, IMPORTE_IVA_COMISION, SOLICITAR_REINTEGRO_IVA, FECHA_VENCE, FLAG_ARCHIVAR, IMPORTE_OTROS_TRIBUTOS, IMPORTE_IMPUESTO_ICLYGN, IMPORTE_IMPUESTO_TH, NUMERO_ALMACEN, TIPO_INTERNO, IMPORTE_OTROS_CREDITOS, IMPORTE_IVA_COMPUTABLE, TIPO_MONEDA, COTIZACION_MONEDA, DESCRIPCION_CORTA_TIPO_COMPROBANTE}
            rowCOMPRAS_FACTURASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCOMPRAS_FACTURASRow)
            Return rowCOMPRAS_FACTURASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRO(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer) As COMPRAS_FACTURASRow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO}),COMPRAS_FACTURASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURASDataTable = CType(MyBase.Clone,COMPRAS_FACTURASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_FORMA_EMISION = MyBase.Columns("TIPO_FORMA_EMISION")
            Me.columnCONDICION_IVA_EMPRESA = MyBase.Columns("CONDICION_IVA_EMPRESA")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnFECHA_CONTABLE = MyBase.Columns("FECHA_CONTABLE")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnLETRA = MyBase.Columns("LETRA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnCONDICION_IVA = MyBase.Columns("CONDICION_IVA")
            Me.columnCODIGO_JURISDICCION = MyBase.Columns("CODIGO_JURISDICCION")
            Me.columnNUMERO_INSCIIBB = MyBase.Columns("NUMERO_INSCIIBB")
            Me.columnCONDICION_VENTA = MyBase.Columns("CONDICION_VENTA")
            Me.columnIMPORTE_GRAVADO = MyBase.Columns("IMPORTE_GRAVADO")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnIMPORTE_NO_GRAVADO = MyBase.Columns("IMPORTE_NO_GRAVADO")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_PERCEPCION_IVA = MyBase.Columns("IMPORTE_PERCEPCION_IVA")
            Me.columnIMPORTE_PERCEPCION_NACIONAL = MyBase.Columns("IMPORTE_PERCEPCION_NACIONAL")
            Me.columnIMPORTE_PERCEPCION_IIBB = MyBase.Columns("IMPORTE_PERCEPCION_IIBB")
            Me.columnIMPORTE_PERCEPCION_MUNICIPAL = MyBase.Columns("IMPORTE_PERCEPCION_MUNICIPAL")
            Me.columnIMPORTE_PAGO_A_CUENTA_IVA = MyBase.Columns("IMPORTE_PAGO_A_CUENTA_IVA")
            Me.columnIMPORTE_IMPUESTOS_INTERNOS = MyBase.Columns("IMPORTE_IMPUESTOS_INTERNOS")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnCODIGO_REGIMEN_PERCEPCION_IVA = MyBase.Columns("CODIGO_REGIMEN_PERCEPCION_IVA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnTIPO_CONTROL_ENTREGA = MyBase.Columns("TIPO_CONTROL_ENTREGA")
            Me.columnCODIGO_ADUANA = MyBase.Columns("CODIGO_ADUANA")
            Me.columnCODIGO_DESTINACION = MyBase.Columns("CODIGO_DESTINACION")
            Me.columnNUMERO_DESPACHO = MyBase.Columns("NUMERO_DESPACHO")
            Me.columnIMPORTE_PAGADO = MyBase.Columns("IMPORTE_PAGADO")
            Me.columnNUMERO_CAEI = MyBase.Columns("NUMERO_CAEI")
            Me.columnFECHA_VENCE_CAEI = MyBase.Columns("FECHA_VENCE_CAEI")
            Me.columnFE_CODIGO_CFNC08 = MyBase.Columns("FE_CODIGO_CFNC08")
            Me.columnFE_CODIGO_CFNC09 = MyBase.Columns("FE_CODIGO_CFNC09")
            Me.columnFE_CODIGO_CFNC10 = MyBase.Columns("FE_CODIGO_CFNC10")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnFECHA_ANULADO = MyBase.Columns("FECHA_ANULADO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnCUIT_CORREDOR = MyBase.Columns("CUIT_CORREDOR")
            Me.columnDENOMINACION_CORREDOR = MyBase.Columns("DENOMINACION_CORREDOR")
            Me.columnIMPORTE_IVA_COMISION = MyBase.Columns("IMPORTE_IVA_COMISION")
            Me.columnSOLICITAR_REINTEGRO_IVA = MyBase.Columns("SOLICITAR_REINTEGRO_IVA")
            Me.columnFECHA_VENCE = MyBase.Columns("FECHA_VENCE")
            Me.columnFLAG_ARCHIVAR = MyBase.Columns("FLAG_ARCHIVAR")
            Me.columnIMPORTE_OTROS_TRIBUTOS = MyBase.Columns("IMPORTE_OTROS_TRIBUTOS")
            Me.columnIMPORTE_IMPUESTO_ICLYGN = MyBase.Columns("IMPORTE_IMPUESTO_ICLYGN")
            Me.columnIMPORTE_IMPUESTO_TH = MyBase.Columns("IMPORTE_IMPUESTO_TH")
            Me.columnNUMERO_ALMACEN = MyBase.Columns("NUMERO_ALMACEN")
            Me.columnTIPO_INTERNO = MyBase.Columns("TIPO_INTERNO")
            Me.columnIMPORTE_OTROS_CREDITOS = MyBase.Columns("IMPORTE_OTROS_CREDITOS")
            Me.columnIMPORTE_IVA_COMPUTABLE = MyBase.Columns("IMPORTE_IVA_COMPUTABLE")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
        End Sub
        
    End Class
    
End Class
