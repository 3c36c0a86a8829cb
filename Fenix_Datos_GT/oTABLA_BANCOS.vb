''' <summary>
''' The bank list (TABLA_BANCOS: CODIGO, NOMBRE), common to all companies and loaded from the
''' list BANCOS. The cheque screens show the name and look the code up by it.
''' </summary>
Public Class oTABLA_BANCOS

    ''' <summary>The banks of the country by their central bank's entity code (CODIGO, NOMBRE), the list a new database starts with.</summary>
    Private Shared ReadOnly BANCOS As Object(,) = {
        {7, "BANCO DE GALICIA Y BUENOS AIRES"}, {11, "BANCO DE LA NACION ARGENTINA"}, {14, "BANCO DE LA PROVINCIA DE BUENOS AIRES"}, {15, "INDUSTRIAL AND COMMERCIAL BANK OF CHINA"},
        {16, "CITIBANK N.A."}, {17, "BANCO BBVA ARGENTINA"}, {20, "BANCO DE LA PROVINCIA DE CORDOBA"}, {27, "BANCO SUPERVIELLE"},
        {29, "BANCO DE LA CIUDAD DE BUENOS AIRES"}, {34, "BANCO PATAGONIA"}, {44, "BANCO HIPOTECARIO"}, {45, "BANCO DE SAN JUAN"},
        {60, "BANCO DEL TUCUMAN"}, {65, "BANCO MUNICIPAL DE ROSARIO"}, {72, "BANCO SANTANDER ARGENTINA"}, {83, "BANCO DEL CHUBUT"},
        {86, "BANCO DE SANTA CRUZ"}, {93, "BANCO DE LA PAMPA"}, {94, "BANCO DE CORRIENTES"}, {97, "BANCO PROVINCIA DEL NEUQUEN"},
        {143, "BRUBANK"}, {147, "BANCO INTERFINANZAS"}, {150, "HSBC BANK ARGENTINA"}, {165, "JPMORGAN CHASE BANK N.A."},
        {191, "BANCO CREDICOOP COOPERATIVO LIMITADO"}, {198, "BANCO DE VALORES"}, {247, "BANCO ROELA"}, {254, "BANCO MARIVA"},
        {259, "BANCO ITAU ARGENTINA"}, {262, "BANK OF AMERICA N.A."}, {266, "BNP PARIBAS"}, {268, "BANCO PROVINCIA DE TIERRA DEL FUEGO"},
        {269, "BANCO DE LA REPUBLICA ORIENTAL DEL URUGUAY"}, {277, "BANCO SAENZ"}, {281, "BANCO MERIDIAN"}, {285, "BANCO MACRO"},
        {299, "BANCO COMAFI"}, {300, "BANCO DE INVERSION Y COMERCIO EXTERIOR"}, {301, "BANCO PIANO"}, {305, "BANCO JULIO"},
        {309, "BANCO RIOJA"}, {310, "BANCO DEL SOL"}, {311, "NUEVO BANCO DEL CHACO"}, {312, "BANCO VOII"},
        {315, "BANCO DE FORMOSA"}, {319, "BANCO CMF"}, {321, "BANCO DE SANTIAGO DEL ESTERO"}, {322, "BANCO INDUSTRIAL"},
        {330, "NUEVO BANCO DE SANTA FE"}, {331, "BANCO CETELEM ARGENTINA"}, {332, "BANCO DE SERVICIOS FINANCIEROS"}, {336, "BANCO BRADESCO ARGENTINA"},
        {338, "BANCO DE SERVICIOS Y TRANSACCIONES"}, {339, "RCI BANQUE"}, {340, "BACS BANCO DE CREDITO Y SECURITIZACION"}, {341, "BANCO MASVENTAS"},
        {384, "WILOBANK"}, {386, "NUEVO BANCO DE ENTRE RIOS"}, {389, "BANCO COLUMBIA"}, {426, "BANCO BICA"},
        {431, "BANCO COINAG"}, {432, "BANCO DE COMERCIO"}, {435, "BANCO SUCREDITO REGIONAL"}, {448, "BANCO DINO"}}

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_BANCOS (CODIGO INT NOT NULL, NOMBRE NVARCHAR(100), CONSTRAINT PK_TABLA_BANCOS PRIMARY KEY CLUSTERED (CODIGO))")
    End Sub

    ''' <summary>Replaces the bank list with BANCOS.</summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_BANCOS")
        For i As Integer = 0 To BANCOS.GetLength(0) - 1
            INSERT(trs, CInt(BANCOS(i, 0)), CStr(BANCOS(i, 1)))
        Next
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal nombre As String)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_BANCOS (CODIGO, NOMBRE) VALUES (@CODIGO, @NOMBRE)", "@CODIGO", codigo, "@NOMBRE", nombre)
    End Sub

    ''' <summary>Whether a bank has that name.</summary>
    Public Shared Function EXISTE(ByVal nombre As String) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_BANCOS WHERE NOMBRE = @NOMBRE", "@NOMBRE", nombre)) > 0
    End Function

    ''' <summary>The code of the bank with that name; 0 when none.</summary>
    Public Shared Function SELECT_CODIGO(ByVal nombre As String) As Integer
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MIN(CODIGO) FROM TABLA_BANCOS WHERE NOMBRE = @NOMBRE", "@NOMBRE", nombre)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>"" for a code that is not in the list.</summary>
    Public Shared Function SELECT_NOMBRE(ByVal codigo As Integer) As String
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT NOMBRE FROM TABLA_BANCOS WHERE CODIGO = @CODIGO", "@CODIGO", codigo)
        Return If(v Is Nothing, "", CStr(v))
    End Function
End Class
