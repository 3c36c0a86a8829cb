' Loads the electronic-invoicing endpoints and credentials for the registered CUIT, plus the local
' proxy settings. The URLs go into the shared URL fields of the web-service clients, and the rest
' goes into FE.Module1. Terminar has an empty body.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Public Class oDriverWSAfip

    Public Shared Sub Init()
        ' Each endpoint depends on the web-service type stored for the CUIT, which is looked up
        ' again on every line.
        oWSFEV1.URL = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))
        oWSPadronA5.URL = oTIPOS_WEBSERVICES.SELECT_URLWSPADRONA5(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))
        oWSFECred.URL = oTIPOS_WEBSERVICES.SELECT_URLWSFECRED(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))
        FE.Module1.URLWSAA = oTIPOS_WEBSERVICES.SELECT_URLWSAAWSDL(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))
        FE.Module1.PASSWORD_CERTIFICADO_X509 = oTABLA_CUITS.SELECT_FE_PASSWORD_CERTIFICADO_X509(mDB.REGISTRO_CUIT)
        FE.Module1.PROXY_URI = oConfiguracionLocal.PROXY_URI
        FE.Module1.PROXY_USER = oConfiguracionLocal.PROXY_USER
        FE.Module1.PROXY_PASSWORD = oConfiguracionLocal.PROXY_PASSWORD
        FE.Module1.CERTIFICADO_X509 = oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT)
        FE.Module1.CUIT = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
    End Sub

    Public Shared Sub Terminar()
    End Sub

End Class
