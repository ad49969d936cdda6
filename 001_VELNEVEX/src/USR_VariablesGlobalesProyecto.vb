Module USR_VariablesGlobalesProyecto

    Public msSistema As String = ""
    ''' <summary>
    ''' Built once from msSistema while still empty, giving "C:\SistemasObrinia\\"; setting
    ''' msSistema later does not update it.
    ''' </summary>
    Public PathPRG As String = "C:\SistemasObrinia\" & msSistema & "\"
    Public mbPiracy As Boolean = True
    ''' <summary>The SQL login's password; config.ini [CONFIG] PASSWORD SQL is taken instead where it is set.</summary>
    Public PasswordSQL As String = "<SQL_PASSWORD>"
    ''' <summary>
    ''' Copies msSistema at module initialization; later changes to msSistema leave this and UserSQL
    ''' unchanged.
    ''' </summary>
    Public NombreBaseNucleoSQL As String = msSistema
    Public UserSQL As String = msSistema
    Public msNombreServidorSQL As String
    Public msInstanciaSQL As String

    Public CadenaConexionSQLWindows As String
    Public msServidorIP As String
    Public IdPerfilUsuario As String
    Public IdRegistroActual As String
    Public IdComprobante As String
    Public ReferenciaComprobante As String
    Public DiasVencimientoLicencia As Long

    Public SituacionFCE As String
    Public CbuFCE As String
    Public MontoFCE As Double
    Public EsEmisorFCE As Boolean
    Public SuperaMontoFCE As Boolean

    ''' <summary>The error log that PROCESAR_ERROR writes (002's KRN_ManejoDeErrores, built here too).</summary>
    Public LOG As New ArchivoLog

End Module
