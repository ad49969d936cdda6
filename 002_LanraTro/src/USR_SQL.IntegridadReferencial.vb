' Helper functions over the application's SQL database: a delete guard that checks whether a key
' is still referenced, upkeep and lookup of the monthly periods stored in [CIERRE_IVA], and a
' lookup of a column's declared precision. Most queries are built by concatenating text and run
' through CANTIDAD_REGISTROS, EJECUTAR_SQL and DEVOLUCION_PRIMARIA_SQL. Numeric keys pass through
' CLAVE_NUMERICA and text keys have their quotes doubled before they are concatenated.
' ULTIMO_PERIODO_IVA_ABIERTO hands its result to the rest of the program through the shared
' MesIvaCompra and AñoIvaCompra variables. Every public function catches its exceptions, reports
' them through KRN_ManejoDeErrores.PROCESAR_ERROR and returns a fallback value instead of
' throwing.
Imports KRN_ConexionBD
Imports KRN_FuncionesGenerales
Imports System.Data.SqlClient
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine


Partial Module USR_SQL

    ''' <summary>
    ''' Decides whether the row with key Clave in table Tabla can be deleted. It returns False as
    ''' soon as any dependent table or view has a row that uses the key, and True when no check
    ''' finds a match. Each case runs its checks in order and stops at the first hit, so the later,
    ''' costlier queries only run for unreferenced keys. Clave is always text; each case decides
    ''' whether it is compared as a number or as a quoted string.
    ''' </summary>
    Public Function INTEGRIDAD_REFERENCIAL(ByVal Tabla As String, ByVal Clave As String) As Boolean
        Try
            ' Doubles single quotes so a text key cannot end the SQL literal early. For example,
            ' A'B becomes A''B, which SQL Server reads back as A'B.
            Dim ClaveTexto As String = Replace(Clave, "'", "''")
            ' Tabla must include the square brackets. Matching is done on the upper-cased name, so
            ' "[ep]" and "[EP]" take the same branch, and "[vehículos]" upper-cases to the
            ' accented "[VEHÍCULOS]" case.
            Select Case UCase(Tabla)
                Case "[EP]"
                    ' Numeric keys are normalised by CLAVE_NUMERICA and left unquoted. A key that
                    ' is not an integer throws there, lands in the Catch block and makes the
                    ' function return False.
                    If CANTIDAD_REGISTROS("Select ID_EP from [PRE] where ID_EP=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                ' Branches with no body, such as this one, fall straight through to Return True,
                ' so no dependents are checked for these tables.
                Case "[PROFORMAS]"

                Case "[CCC]"
                    If CANTIDAD_REGISTROS("Select CCC from [VISTA ARTICULOS] where CCC='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[USUARIOS]"
                    If CANTIDAD_REGISTROS("Select ID_USUARIO from [PRE] where ID_USUARIO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_USUARIO from [OT] where ID_USUARIO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_USUARIO from [CS] where ID_USUARIO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_USUARIO from [PRE] where ID_USUARIO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[TASAS IVA]"
                    ' The tax-rate key is compared as an unquoted value after FORMATO_IMPORTE, so
                    ' the text it produces must be a valid SQL numeric literal.
                    If CANTIDAD_REGISTROS("Select TI from [VISTA CP] where TI=" & FORMATO_IMPORTE(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select TI from [VISTA ARTICULOS] where TI=" & FORMATO_IMPORTE(Clave)) > 0 Then
                        Return False
                    End If
                Case "[CENTRO COSTO]"
                    If CANTIDAD_REGISTROS("Select ID_CC from [CP] where ID_CC=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_CC from [OP] where ID_CC=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_CC from [RECIBOS] where ID_CC=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[UNIDADES TIEMPO]"
                    If CANTIDAD_REGISTROS("Select UT from [VISTA OT SERVICIOS] where UT='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select UT from [VISTA ARTICULOS] where UT='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[ESPECIALIDADES]"
                    If CANTIDAD_REGISTROS("Select ES from [VISTA OT SERVICIOS] where ES='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[OPERARIOS]"
                    If CANTIDAD_REGISTROS("Select ID_OPERARIO from [OT SERVICIOS] where ID_OPERARIO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[ACCIONES]"
                    If CANTIDAD_REGISTROS("Select ACCION from [VISTA PRE ITEMS] where ACCION='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[ESTADOS OT]"
                    If CANTIDAD_REGISTROS("Select EO from [VISTA OT] where EO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[CHAPISTAS]"
                    If CANTIDAD_REGISTROS("Select CHAPISTA from [VISTA OT] where CHAPISTA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[PINTORES]"
                    If CANTIDAD_REGISTROS("Select PINTOR from [VISTA OT] where PINTOR='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[PRESUPUESTOS]"
                    If CANTIDAD_REGISTROS("Select ID_PRE from [PRE-CP] where ID_PRE=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[PERITOS]"
                    If CANTIDAD_REGISTROS("Select PERITO from [VISTA CP ADICIONALES] where PERITO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[AGENCIAS]"
                    If CANTIDAD_REGISTROS("Select AGENCIA from [VISTA CP ADICIONALES] where AGENCIA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[VEHÍCULOS]"
                    If CANTIDAD_REGISTROS("Select ID_VEHICULO from [PRE] where ID_VEHICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_VEHICULO from [CP ADICIONALES] where ID_VEHICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[CAUSAS]"
                    If CANTIDAD_REGISTROS("Select CAUSA from [VISTA PRE] where CAUSA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[COLORES]"
                    If CANTIDAD_REGISTROS("Select COLOR from [VISTA VEHICULOS] where COLOR='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[MARCAS VEHICULOS]"
                    If CANTIDAD_REGISTROS("Select MARCA from [VISTA VEHICULOS-ESTRUCTURA] where MARCA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[MODELOS VEHICULOS]"
                    If CANTIDAD_REGISTROS("Select MODELO from [VISTA VEHICULOS-ESTRUCTURA] where MODELO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[VERSIONES]"
                    If CANTIDAD_REGISTROS("Select VERSION from [VISTA VEHICULOS-ESTRUCTURA] where VERSION='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[VEHÍCULOS ESTRUCTURA]"
                    If CANTIDAD_REGISTROS("Select ID_VE from [VEHICULOS-ESTRUCTURA] where ID_VE=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[VIAJANTES]"
                    If CANTIDAD_REGISTROS("Select VIAJANTE from [VISTA ENTIDADES] where VIAJANTE='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[EMPRESAS-CAI]"
                    If CANTIDAD_REGISTROS("Select CAI from [CP] where CAI='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[BANCOS]"
                    If CANTIDAD_REGISTROS("Select ID_BANCO from [BANCO-CUENTA] where ID_BANCO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_BANCO from [CHEQUERAS] where ID_BANCO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_BANCO from [CTACTE BANCOS] where ID_BANCO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_BANCO from [RPT CTACTE BANCOS] where ID_BANCO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_BANCO from [TARJETAS CREDITO] where ID_BANCO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[ENTIDADES]"
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [PRE] where ID_ENTIDAD=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    ' The same entity key is also looked for in the ID_SEGURO column of [PRE], so
                    ' an entity used in either column of a [PRE] row blocks the delete.
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [PRE] where ID_SEGURO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [OT] where ID_ENTIDAD=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [MI] where ID_ENTIDAD=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [CP] where ID_ENTIDAD=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ENTIDAD from [CTACTE] where ID_ENTIDAD=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If EsProveedor = True Then
                        Exit Select
                    End If
                Case "[PERFILES USUARIOS]"
                    If CANTIDAD_REGISTROS("Select PERFIL from [VISTA USUARIOS] where PERFIL='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[TRANSPORTES]"
                    If CANTIDAD_REGISTROS("Select TRANSPORTE from [VISTA REM] where TRANSPORTE='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[CATEGORIAS USUARIO]"
                    If CANTIDAD_REGISTROS("Select CAT_USUARIO from [VISTA USUARIOS] where CAT_USUARIO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[LOCALIDADES]"
                    ' A locality is blocked while it is used either by a contact or by an entity
                    ' row.
                    If CANTIDAD_REGISTROS("Select [ID_LOCALIDAD] from [CONTACTOS] where [ID_LOCALIDAD] =" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select [ID_LOCALIDAD] from [ENTIDADES] where [ID_LOCALIDAD] =" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[PROVINCIAS]"
                    If CANTIDAD_REGISTROS("Select [PROVINCIA] from [VISTA LOCALIDADES] where [PROVINCIA] ='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[PAISES]"
                    If CANTIDAD_REGISTROS("Select [PAIS] from [VISTA LOCALIDADES] where [PAIS] ='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[CATEGORIAS CNT]"
                    If CANTIDAD_REGISTROS("Select CAT_CNT from [VISTA CONTACTOS] where CAT_CNT ='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[CONTACTOS]"

                Case "[PROVEEDORES]"
                    ' Suppliers are checked only against [ARTICULOS] here; the [ENTIDADES] branch
                    ' above does not look at this table.
                    If CANTIDAD_REGISTROS("Select ID_PROVEEDOR from [ARTICULOS] where ID_PROVEEDOR=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[MARCAS]"
                    If CANTIDAD_REGISTROS("Select MARCA from [VISTA ARTICULOS] where MARCA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[MODELOS]"
                    If CANTIDAD_REGISTROS("Select MODELO from [VISTA ARTICULOS] where MODELO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[MONEDAS]"
                    If CANTIDAD_REGISTROS("Select MONEDA from [VISTA ARTICULOS] where MONEDA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select MONEDA from [VISTA PRE] where MONEDA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select MONEDA from [VISTA OT] where MONEDA='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[RUBROS]"
                    If CANTIDAD_REGISTROS("Select RUBRO from [VISTA ARTICULOS] where RUBRO='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[SUBRUBROS]"
                    If CANTIDAD_REGISTROS("Select SR from [VISTA ARTICULOS] where SR='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[UNIDADES MEDIDA]"
                    If CANTIDAD_REGISTROS("Select UM from [VISTA ARTICULOS] where UM='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[ESTADOS EQUIPOS]"
                    If CANTIDAD_REGISTROS("Select EE from [VISTA ARTICULOS] where EE='" & ClaveTexto & "'") > 0 Then
                        Return False
                    End If
                Case "[MOTIVOS]"
                    If CANTIDAD_REGISTROS("Select ID_MOTIVO from [PROVEEDORES] where ID_MOTIVO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[ARTICULOS]"
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [CP ITEMS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [PRE ITEMS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [OT ITEMS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [REM ITEMS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [OT SERVICIOS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                    If CANTIDAD_REGISTROS("Select ID_ARTICULO from [CS ITEMS] where ID_ARTICULO=" & CLAVE_NUMERICA(Clave)) > 0 Then
                        Return False
                    End If
                Case "[OT]"

                Case "[PAQUETES]"

                ' An unrecognised table name shows a message box, then leaves the Select and still
                ' reaches Return True.
                Case Else
                    MsgBox("Falta control de integridad....")
            End Select
            ' Reached only when no check found a dependent row, including the empty branches and
            ' the Case Else.
            Return True
        Catch ex As Exception
            ' After the error is reported, the function ends with no Return, so VB gives back the
            ' Boolean default False and the delete is treated as blocked.
            KRN_ManejoDeErrores.PROCESAR_ERROR("INTEGRIDAD_REFERENCIAL", Err.Number, Err.Description, True, False)
            If Err.Number = -2147467259 Then
                'Violación de PK
                Err.Clear()
            End If
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the current server month has a row in [CIERRE_IVA]. A new row is created as open
    ''' (CERRADO_B = 0) when none exists. The function returns True when exactly one row exists or
    ''' one was just inserted, and False otherwise.
    ''' </summary>
    Public Function CONTROL_REGISTRO_IVA() As Boolean
        Try
            Dim FF As New KRN_FuncionesGenerales.FuncionesGenerales
            Dim MM As Object
            Dim AA As Object

            ' Month and year come from the database server's date rather than the local clock. The
            ' date is formatted and converted back with CDate before Month and Year are taken from
            ' it.
            MM = Month(CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FF.DEVOLVER_FECHA_SERVER(False)))))
            AA = Year(CDate(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FF.DEVOLVER_FECHA_SERVER(False)))))
            FF = Nothing
            ' Branches on how many [CIERRE_IVA] rows match the month and year, so the result
            ' depends on how many rows the period already has.
            Select Case CANTIDAD_REGISTROS("Select * from [CIERRE_IVA] where MES=" & MM & " and AÑO=" & AA)
                ' No row yet: insert the open period. The function returns True only if
                ' EJECUTAR_SQL reports success.
                Case Is < 1
                    ' If the insert fails, False is returned.
                    If Not EJECUTAR_SQL("insert into [CIERRE_IVA] (MES,AÑO,CERRADO_B) values (" & MM & "," & AA & ",0" & ")") Then
                        Return False
                    End If
                    Return True
                ' Exactly one row: the period is already registered.
                Case 1
                    Return True
                ' Two or more rows for the same month and year are reported as False.
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CONTROL_REGISTRO_IVA", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' Returning Nothing from a Boolean function yields False, so an error here reads the
            ' same as a duplicate period.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reports whether a period is closed by reading CERRADO_B from the matching [CIERRE_IVA] row
    ''' through DEVOLUCION_PRIMARIA_SQL.
    ''' </summary>
    Public Function PERIODO_IVA_CERRADO(ByVal MES As Integer, ByVal AÑO As Integer) As Boolean
        Try
            Select Case DEVOLUCION_PRIMARIA_SQL("Select * from [CIERRE_IVA] where MES=" & MES & " and AÑO=" & AÑO, "CERRADO_B")
                ' Both the English and the Spanish spelling of the false value count as open.
                Case "False", "Falso"
                    Return False
                ' Any other text from DEVOLUCION_PRIMARIA_SQL, not only a true flag, is treated as
                ' a closed period.
                Case Else
                    Return True
            End Select
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("PERIODO_IVA_CERRADO", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' As in CONTROL_REGISTRO_IVA, Nothing converts to False, so an error reports the
            ' period as open.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the oldest open period and stores its month and year in MesIvaCompra and AñoIvaCompra.
    ''' The return value only says whether that lookup succeeded.
    ''' </summary>
    Public Function ULTIMO_PERIODO_IVA_ABIERTO() As Boolean
        Dim FF As KRN_FuncionesGenerales.FuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales
        Try
            ' With an empty [CIERRE_IVA] table there is no period to read, so the current server
            ' month and year are used instead.
            If CANTIDAD_REGISTROS("Select ID_CI from [CIERRE_IVA]") < 1 Then
                'Devuelvo el mes en curso
                MesIvaCompra = Month(FF.DEVOLVER_FECHA_SERVER(False))
                AñoIvaCompra = Year(FF.DEVOLVER_FECHA_SERVER(False))
            Else
                ' Picks the lowest ID_CI among the rows not marked closed, so the oldest-inserted
                ' open period wins over later ones.
                MesIvaCompra = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_CI,MES,CERRADO_B from [CIERRE_IVA] where CERRADO_B <> 1 ORDER BY ID_CI ASC", "MES")
                ' Uses the same filter and ordering as the month query so that both values come
                ' from the same row. They are still two separate queries, though, so a change to
                ' the table between them could make them disagree.
                AñoIvaCompra = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_CI,AÑO,CERRADO_B from [CIERRE_IVA] where CERRADO_B <> 1 ORDER BY ID_CI ASC", "AÑO")
            End If
            FF = Nothing
            ' True means the globals were assigned; callers read the period from MesIvaCompra and
            ' AñoIvaCompra, not from this value.
            Return True
        Catch ex As Exception
            FF = Nothing
            KRN_ManejoDeErrores.PROCESAR_ERROR("ULTIMO_PERIODO_IVA_ABIERTO", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the declared precision of a column, as reported by COLUMNPROPERTY, or -1 if no row
    ''' comes back or an error occurs. It opens its own connection from CadenaConexionSQLWindows
    ''' instead of using the shared helpers.
    ''' </summary>
    Public Function DEVOLVER_LONGITUD_CAMPO_SQL(ByVal Tabla As String, ByVal Campo As String) As Integer
        Dim Conex As SqlClient.SqlConnection = Nothing
        Try
            ' The connection is declared outside Try so that Finally can close it on every path.
            Conex = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim Cmd As SqlClient.SqlCommand = New SqlCommand
            Dim RDR_SQL As SqlClient.SqlDataReader
            Conex.Open()
            ' Unlike the rest of the module, this query passes the table and column names as
            ' parameters, so quotes in them need no escaping.
            Cmd = New SqlCommand("SELECT COLUMNPROPERTY(OBJECT_ID(@Tabla),@Campo,'PRECISION')", Conex)
            ' A Nothing argument is swapped for an empty string, because AddWithValue with a
            ' Nothing value would leave the parameter without a value.
            Cmd.Parameters.AddWithValue("@Tabla", If(Tabla, ""))
            Cmd.Parameters.AddWithValue("@Campo", If(Campo, ""))
            RDR_SQL = Cmd.ExecuteReader
            ' Only the first row is read; the Return inside the loop ends the function at once.
            While RDR_SQL.Read
                Return RDR_SQL.Item(0)
            End While
            ' Reached only when the reader returned no rows at all.
            Return -1
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_LONGITUD_CAMPO_SQL", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        Finally
            ' Finally also runs after the Return inside the loop, so the connection is closed on
            ' success, on an empty result and on error.
            If Conex IsNot Nothing Then Conex.Close()
        End Try

    End Function

    ''' <summary>
    ''' Turns a numeric key into a plain integer literal for concatenation into SQL, so only digits
    ''' and an optional sign ever reach the query text.
    ''' </summary>
    Private Function CLAVE_NUMERICA(ByVal Clave As String) As String
        ' NumberStyles.Integer allows surrounding whitespace and a leading sign, and the invariant
        ' culture keeps parsing and output independent of regional settings. For example, " 42 "
        ' becomes 42 and "-7" stays -7, while "4.5" or "abc" throws FormatException and any value
        ' outside the Long range throws OverflowException.
        Return Long.Parse(Clave, NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function


End Module
