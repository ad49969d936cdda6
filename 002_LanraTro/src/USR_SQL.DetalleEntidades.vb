' Runs SQL Server queries about clients and providers through the global connection string. The
' lookups return display text: names sharing a CUIT, multi-line detail blocks, and a balance, the
' next retention number or a success flag. DEVOLUCION_DETALLE_ENTIDAD reads the globals
' EsProveedor, mEntidad, CoefRetIB and CoefPercIB, and it calls DEVOLUCION_DETALLE_ENTIDAD_CTACTE
' before it reads mEntidad. DEVOLUCION_DETALLE_ENTIDAD_CLIENTE writes mEntidad.
' INGRESAR_ITEMS_FAC_DIRECTA walks the active user's staged direct-billing lines and hands each
' one to INSERTAR_ITEM_CC. Errors go to PROCESAR_ERROR, and each function then returns its own
' fallback: "?", -1, False or nothing assigned.
Imports System.Data.SqlClient

Partial Module USR_SQL

    ''' <summary>
    ''' Returns two line breaks followed by one matching client name per line. For example, clients
    ''' A and B with this CUIT give CRLF CRLF "A" CRLF "B" CRLF. With no match the result is just
    ''' the two line breaks, and after an error it is "?".
    ''' </summary>
    Public Function DEVOLVER_CLIENTES_POR_CUIT( _
                            ByVal NroCuit As String,
                            ByVal NombreExcluido As String) As String
        Dim mysqlConexion As SqlConnection = Nothing
        Try
            mysqlConexion = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim myCommand As SqlCommand
            Dim SQL As String
            Dim myReader As SqlDataReader
            Dim Respuesta As String

            Respuesta = vbCrLf & vbCrLf

            myCommand = New SqlCommand
            mysqlConexion.Open()
            ' SQL NULL makes "<>" unknown, so a row with a NULL CLIENTE is never listed. Passing
            ' "" as the excluded name leaves out only clients whose name is the empty string.
            SQL = "Select CLIENTE,CUIT FROM CLIENTES WHERE CUIT=@CUIT AND CLIENTE <> @EXCLUIDO"
            myCommand = New SqlCommand(SQL, mysqlConexion)
            ' A Nothing argument is turned into "", so both parameters always carry a value.
            myCommand.Parameters.AddWithValue("@CUIT", If(NroCuit, ""))
            myCommand.Parameters.AddWithValue("@EXCLUIDO", If(NombreExcluido, ""))

            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                Respuesta = Respuesta & myReader("CLIENTE") & vbCrLf
            Loop
            mysqlConexion.Close()
            DEVOLVER_CLIENTES_POR_CUIT = Respuesta
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_CLIENTES_POR_CUIT", Err.Number, Err.Description, True, False)
            Err.Clear()
            If mysqlConexion IsNot Nothing Then mysqlConexion.Close()
            DEVOLVER_CLIENTES_POR_CUIT = "?"
        End Try
    End Function

    ''' <summary>
    ''' Works like DEVOLVER_CLIENTES_POR_CUIT, but over PROVEEDORES, and it compares and lists
    ''' RAZON_SOCIAL.
    ''' </summary>
    Public Function DEVOLVER_PROVEEDORES_POR_CUIT( _
                            ByVal NroCuit As String,
                            ByVal NombreExcluido As String) As String
        Dim mysqlConexion As SqlConnection = Nothing
        Try
            mysqlConexion = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim myCommand As SqlCommand
            Dim SQL As String
            Dim myReader As SqlDataReader
            Dim Respuesta As String

            Respuesta = vbCrLf & vbCrLf

            myCommand = New SqlCommand
            mysqlConexion.Open()
            SQL = "Select RAZON_SOCIAL,CUIT FROM PROVEEDORES WHERE CUIT=@CUIT AND RAZON_SOCIAL <> @EXCLUIDO"
            myCommand = New SqlCommand(SQL, mysqlConexion)
            myCommand.Parameters.AddWithValue("@CUIT", If(NroCuit, ""))
            myCommand.Parameters.AddWithValue("@EXCLUIDO", If(NombreExcluido, ""))

            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                Respuesta = Respuesta & myReader("RAZON_SOCIAL") & vbCrLf
            Loop
            mysqlConexion.Close()
            DEVOLVER_PROVEEDORES_POR_CUIT = Respuesta
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_PROVEEDORES_POR_CUIT", Err.Number, Err.Description, True, False)
            Err.Clear()
            If mysqlConexion IsNot Nothing Then mysqlConexion.Close()
            DEVOLVER_PROVEEDORES_POR_CUIT = "?"
        End Try
    End Function

    ''' <summary>
    ''' Builds a multi-line detail for the client or provider whose ENTIDAD_COMPLETA equals Entidad.
    ''' EsProveedor chooses which kind is searched. When ControlRetencionesPercepciones is True, an
    ''' IB suffix is appended, and clients also get a credit line.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_ENTIDAD( _
                        ByVal Entidad As String,
                        Optional ByVal ControlRetencionesPercepciones As Boolean = False,
                        Optional ByVal IdEntidad As Integer = -1) As String
        '---------------------------------------------------------------------------------------
        ' Va a la base de datos y trae los datos de identificacion de la Entidad
        '---------------------------------------------------------------------------------------
        Dim mysqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim miDS As New DataSet
        Dim miDA As SqlClient.SqlDataAdapter
        Dim SQL As String
        Dim mDireccion As String
        Dim AuxPercIB As String
        Dim AuxRetIB As String
        Dim mCuit As String

        ' This is the value returned when no row matches.
        mDireccion = "..."
        Try
            'cargo datos
            'retenciones / percepciones
            Dim RetauxPercIB As Boolean

            'ib
            If ControlRetencionesPercepciones = True Then
                '---------------------
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    'agente de retencion de IB 
                    AuxRetIB = PARAMETRO_SISTEMA("AGRETIB")
                    ' The provider suffix is built only when parameter AGRETIB is "P". Any other
                    ' value leaves AuxRetIB as "".
                    If AuxRetIB = "P" Then
                        'busco la alicuota del proveedor
                        DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
                        ' Strips the dashes, so a CUIT written NN-NNNNNNNN-N becomes 11 digits
                        ' before the padron lookup.
                        mCuit = Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "-", "")
                        DEVOLVER_COEFICIENTES_PADRON(mCuit, "P")
                        ' A -1 left in CoefRetIB after the padron lookup is replaced with 4 before
                        ' it is formatted.
                        If CoefRetIB = -1 Then CoefRetIB = 4
                        If CoefRetIB = -1 Then CoefRetIB = 8
                        AuxRetIB = " -> Per.IB (" & FORMATO_IMPORTE(CoefRetIB.ToString) & "%)"
                    Else
                        AuxRetIB = ""
                    End If
                Else
                    '---------------------
                    'agente de percepcion de IB 
                    AuxPercIB = PARAMETRO_SISTEMA("AGPERIB")
                    ' In the client branch, AuxRetIB is never assigned. A Nothing string
                    ' concatenates as "", so only AuxPercIB shows in the result.
                    If AuxPercIB = "P" Then
                        'percepcion de IB para clientes agentes de percepcion IBB
                        DEVOLUCION_DETALLE_ENTIDAD_CTACTE(IdEntidad)
                        ' The ToUpper comparison makes the province test case-insensitive. Outside
                        ' BUENOS AIRES the suffix is always "( 0 %)".
                        If Not USR_VariablesGlobalesProyecto.mEntidad.Provincia.ToUpper = "BUENOS AIRES" Then
                            RetauxPercIB = False
                        Else
                            ' An IB value not listed below, such as "LOCAL", leaves RetauxPercIB
                            ' at its default False and gives the 0 % text.
                            Select Case USR_VariablesGlobalesProyecto.mEntidad.IB.ToUpper
                                Case "EXENTO"
                                    RetauxPercIB = False
                                Case "BUENOS AIRES"
                                    RetauxPercIB = True
                                Case "N/A"
                                    RetauxPercIB = True
                                Case "CONVENIO MULTILATERAL"
                                    RetauxPercIB = True
                                Case "MONOTRIBUTO"
                                    RetauxPercIB = True
                            End Select
                        End If
                        If RetauxPercIB Then
                            mCuit = Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "-", "")
                            ' The DoEvents calls let the wait cursor and the AvisoPadron form
                            ' paint before the blocking padron lookup runs on the UI thread.
                            System.Windows.Forms.Application.DoEvents()
                            PantallaPrincipal.Cursor = Cursors.WaitCursor
                            AvisoPadron.Show()
                            System.Windows.Forms.Application.DoEvents()
                            DEVOLVER_COEFICIENTES_PADRON(mCuit, "P")
                            System.Windows.Forms.Application.DoEvents()
                            AvisoPadron.Dispose()
                            PantallaPrincipal.Cursor = Cursors.Default
                            ' A -1 left in CoefPercIB is shown as 8.
                            If CoefPercIB = -1 Then CoefPercIB = 8
                            AuxPercIB = "-> Per.IB (" & FORMATO_IMPORTE(CoefPercIB.ToString) & "%)"
                        Else
                            AuxPercIB = "-> Per.IB ( 0 %)"
                        End If
                    End If
                    '---------------------
                End If
            End If

            'armo el sql
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                ' Only the first matching row is used, even if several share the same
                ' ENTIDAD_COMPLETA.
                SQL = "Select * from [VISTA ENTIDADES] where TIPO_ENTIDAD = 'Proveedor' AND [ENTIDAD_COMPLETA]=@ENTIDAD"
            Else
                SQL = "Select * from [VISTA ENTIDADES] where TIPO_ENTIDAD = 'Cliente' AND [ENTIDAD_COMPLETA]=@ENTIDAD"
            End If

            'lleno el dataset
            miDA = New SqlClient.SqlDataAdapter(SQL, mysqlConexion)
            miDA.SelectCommand.Parameters.AddWithValue("@ENTIDAD", If(Entidad, ""))
            ' Fill opens the closed connection itself and closes it again, so the Close further
            ' down finds it already closed.
            miDA.Fill(miDS)
            Dim miDT As DataTable
            miDT = miDS.Tables(0)

            If miDT.Rows.Count > 0 Then
                ' Produces "DIRECCION - LOCALIDAD_COMPLETA", then "TEL_TRA / TEL_CEL", then CUIT,
                ' then COND_IVA with the IB suffix. When ControlRetencionesPercepciones is False,
                ' both suffix variables are Nothing and add nothing.
                mDireccion = miDT.Rows(0)("DIRECCION").ToString & " - " & miDT.Rows(0)("LOCALIDAD_COMPLETA").ToString & _
                        vbCrLf & miDT.Rows(0)("TEL_TRA").ToString & " / " & miDT.Rows(0)("TEL_CEL").ToString & _
                        vbCrLf & miDT.Rows(0)("CUIT").ToString & vbCrLf & miDT.Rows(0)("COND_IVA").ToString & _
                        AuxPercIB & AuxRetIB
                'anexo el limite de credito 
                If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    ' Available credit is LIMITE_CREDITO minus the current balance, formatted as
                    ' N2. For example, a limit of 50000 and a balance of 12345.5 show 37654.50
                    ' with the culture's separators. A NULL limit makes CDbl throw, which lands in
                    ' the Catch.
                    mDireccion += vbCrLf & "Límite: $ " & miDT.Rows(0)("LIMITE_CREDITO").ToString & " >> Crédito Dispon.: $ " & _
                            Format(CDbl(miDT.Rows(0)("LIMITE_CREDITO")) - CDbl(DEVOLVER_SALDO_ACTUAL(miDT.Rows(0)("ID_ENTIDAD"), "").ToString), "N2")
                End If
            End If

            'destruyo objetos
            miDT = Nothing
            miDS = Nothing
            miDA = Nothing
            mysqlConexion.Close()
            mysqlConexion = Nothing

            DEVOLUCION_DETALLE_ENTIDAD = mDireccion
        Catch
            ' No return value is assigned in this branch, so after an error the function returns
            ' Nothing rather than "...".
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_DETALLE_ENTIDAD", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Looks up [VISTA CLIENTES] by CLIENTE_CUIT and returns four lines: address, full locality,
    ''' CUIT and IVA condition. It returns "..." when no row matches.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_CLIENTE(ByVal Cliente As String) As String
        '---------------------------------------------------------------------------------------
        ' Va a la base de datos y trae los datos de identificacion del cliente
        '---------------------------------------------------------------------------------------
        Dim mysqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim miDS As New DataSet
        Dim miDA As SqlClient.SqlDataAdapter
        Dim SQL As String
        Dim mDireccion As String

        mDireccion = "..."
        Try
            'cargo datos
            'armo el sql
            SQL = "Select * from [VISTA CLIENTES] where [CLIENTE_CUIT]=@CLIENTE_CUIT"

            'lleno el dataset
            miDA = New SqlClient.SqlDataAdapter(SQL, mysqlConexion)
            miDA.SelectCommand.Parameters.AddWithValue("@CLIENTE_CUIT", If(Cliente, ""))
            miDA.Fill(miDS)
            Dim miDT As DataTable
            miDT = miDS.Tables(0)

            If miDT.Rows.Count > 0 Then
                mDireccion = miDT.Rows(0)("DIRECCION").ToString & vbCrLf & miDT.Rows(0)("LOCALIDAD_COMPLETA").ToString & vbCrLf & _
                                miDT.Rows(0)("CUIT").ToString & vbCrLf & miDT.Rows(0)("COND_IVA").ToString
            End If

            'destruyo objetos
            miDT = Nothing
            miDS = Nothing
            miDA = Nothing
            mysqlConexion.Close()
            mysqlConexion = Nothing

            DEVOLUCION_DETALLE_CLIENTE = mDireccion
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_DETALLE_CLIENTE", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Fills the global mEntidad from the row with this ID. When no row matches, mEntidad is
    ''' cleared and the function returns False.
    ''' </summary>
    Public Function DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(ByVal IdEntidad As String) As Boolean
        '---------------------------------------------------------------------------------------
        'carga la Entidad
        '---------------------------------------------------------------------------------------
        Dim mysqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim miDS As New DataSet
        Dim miDA As SqlClient.SqlDataAdapter
        Dim SQL As String
        Dim miDT As DataTable

        Try
            'armo el sql
            SQL = "Select * from [VISTA ENTIDADES] where [ID_ENTIDAD]=@ID_ENTIDAD"

            'lleno el dataset
            miDA = New SqlClient.SqlDataAdapter(SQL, mysqlConexion)
            ' IdEntidad is passed as a string, and SQL Server converts it when it compares it to
            ' ID_ENTIDAD.
            miDA.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(IdEntidad, ""))
            miDA.Fill(miDS)
            miDT = miDS.Tables(0)

            If miDT.Rows.Count > 0 Then
                USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad = miDT.Rows(0)("ENTIDAD").ToString
                USR_VariablesGlobalesProyecto.mEntidad.Direccion = miDT.Rows(0)("DIRECCION").ToString
                ' Localidad is formatted as "( CP) LOCALIDAD, PROVINCIA". For example, postal code
                ' 1900 in city X gives "( 1900) X, PROVINCIA".
                USR_VariablesGlobalesProyecto.mEntidad.Localidad = "( " & miDT.Rows(0)("COD_POSTAL").ToString & ") " & _
                        miDT.Rows(0)("LOCALIDAD").ToString & ", " & miDT.Rows(0)("PROVINCIA").ToString
                USR_VariablesGlobalesProyecto.mEntidad.CatIva = miDT.Rows(0)("COND_IVA").ToString
                USR_VariablesGlobalesProyecto.mEntidad.Cuit = miDT.Rows(0)("CUIT").ToString
                USR_VariablesGlobalesProyecto.mEntidad.Dni = miDT.Rows(0)("DNI").ToString
                USR_VariablesGlobalesProyecto.mEntidad.TipoEntidad = miDT.Rows(0)("TIPO_ENTIDAD").ToString
                ' Provincia and IB are kept as separate fields because DEVOLUCION_DETALLE_ENTIDAD
                ' tests mEntidad.Provincia and mEntidad.IB directly.
                USR_VariablesGlobalesProyecto.mEntidad.Provincia = miDT.Rows(0)("PROVINCIA").ToString
                USR_VariablesGlobalesProyecto.mEntidad.ClaseEntidad = miDT.Rows(0)("CLASE_ENTIDAD").ToString
                USR_VariablesGlobalesProyecto.mEntidad.IB = miDT.Rows(0)("IB").ToString
            Else
                USR_VariablesGlobalesProyecto.mEntidad = ENTIDAD_VACIA
                Return False
            End If

            'destruyo
            miDT = Nothing
            miDS = Nothing
            miDA = Nothing
            mysqlConexion.Close()
            mysqlConexion = Nothing

            DEVOLUCION_DETALLE_ENTIDAD_CLIENTE = True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_DETALLE_ENTIDAD_CLIENTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            ' An error also returns False, the same as a missing row. Any mEntidad fields assigned
            ' before the error keep their new values.
            DEVOLUCION_DETALLE_ENTIDAD_CLIENTE = False
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest NRO in [RETENCIONES EMITIDAS] plus one. If the highest is 1500, the
    ''' result is 1501. On an empty table, CONTROL_CLAVE("NRO_RET", "N") - 1 + 1 returns the
    ''' configured value itself. After an error nothing is assigned, so the Integer result is 0.
    ''' </summary>
    Public Function DEVOLUCION_PROXIMA_RET() As Integer
        '--------------------------------------------------------------------------------------------------
        ' Devuelve el próximo número a usar para una retención
        '--------------------------------------------------------------------------------------------------
        Dim sqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim IdMax As Integer = 0
        Dim DS As New DataSet
        Dim DA As SqlClient.SqlDataAdapter
        Dim SQL As String
        Dim DT As DataTable

        Try
            SQL = "SELECT TOP 1 ID,NRO FROM [RETENCIONES EMITIDAS] ORDER BY NRO DESC"
            DA = New SqlClient.SqlDataAdapter(SQL, sqlConexion)
            DA.Fill(DS)
            DT = DS.Tables(0)
            If DT.Rows.Count > 0 Then
                ' The column value is converted implicitly to Integer when it is assigned to
                ' IdMax.
                IdMax = DT.Rows(0).Item("NRO")
            Else
                IdMax = CONTROL_CLAVE("NRO_RET", "N") - 1
            End If

            'destruyo
            DT = Nothing
            DS = Nothing
            DA = Nothing
            sqlConexion.Close()
            sqlConexion = Nothing

            DEVOLUCION_PROXIMA_RET = IdMax + 1
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLUCION_PROXIMA_RET", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Sums the pending movements of one entity for one CONTROL value. Clients get DEBE minus HABER
    ''' and providers get HABER minus DEBE. Math.Abs makes the stored signs irrelevant. For a client
    ''' with DEBE 1000 and a later HABER 300, the result is 700, and the same rows for a provider
    ''' give -700. With no rows the result stays 0, and an error returns -1.
    ''' </summary>
    Public Function DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE( _
                                ByVal IdEntidad As String, _
                                ByVal Control As String, _
                                ByVal Proveedor As Boolean) As Double
        Dim mysqlConexion As SqlConnection = Nothing
        Try
            mysqlConexion = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim myCommand As SqlCommand
            Dim SQL As String
            Dim myReader As SqlDataReader
            Dim Importe As Double

            myCommand = New SqlCommand

            mysqlConexion.Open()
            SQL = "SELECT ID_CTACTE,DEBE,HABER,CONTROL,ID_ENTIDAD from [VISTA SALDOS PENDIENTES] WHERE ID_ENTIDAD=@ID_ENTIDAD" & _
                " and CONTROL=@CONTROL and PROVEEDOR_B=" & IIf(Proveedor, 1, 0)
            myCommand = New SqlCommand(SQL, mysqlConexion)
            myCommand.Parameters.AddWithValue("@ID_ENTIDAD", If(IdEntidad, ""))
            myCommand.Parameters.AddWithValue("@CONTROL", If(Control, ""))

            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                If Proveedor Then
                    Importe -= Math.Abs(myReader("DEBE"))
                    Importe += Math.Abs(myReader("HABER"))
                Else
                    Importe += Math.Abs(myReader("DEBE"))
                    Importe -= Math.Abs(myReader("HABER"))
                End If
            Loop

            mysqlConexion.Close()

            DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE = Importe
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE", Err.Number, Err.Description, True, False)
            Err.Clear()
            If mysqlConexion IsNot Nothing Then mysqlConexion.Close()
            DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE = -1
        End Try
    End Function

    ''' <summary>
    ''' Lists every provider and client that shares the CUIT, prefixed "(PO n)" or "(CL n)". The
    ''' current name is excluded only in the table that matches EsCliente. The result starts with
    ''' two line breaks and ends with one, so a CUIT with no other holders gives three line breaks,
    ''' and an error gives "?".
    ''' </summary>
    Public Function CONTROL_CUIT_REPETIDO(ByVal CUIT As String, ByVal EntidadActual As String, _
                                                ByVal EsCliente As Boolean) As String
        Dim mysqlConexion As SqlConnection = Nothing
        Dim myReader As SqlDataReader = Nothing
        Try
            Dim Respuesta As String
            mysqlConexion = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim myCommand As SqlCommand
            Dim SQL As String

            Respuesta = vbCrLf & vbCrLf
            myCommand = New SqlCommand
            mysqlConexion.Open()
            ' For a provider, EntidadActual is compared to RAZON_SOCIAL. Clients are all listed,
            ' so a client with the same name still appears.
            If EsCliente = False Then
                'verifica proveedores
                SQL = "Select NRO_PROVEEDOR,RAZON_SOCIAL,CUIT from [PROVEEDORES] where CUIT=@CUIT and RAZON_SOCIAL <> @ENTIDAD"
                myCommand = New SqlCommand(SQL, mysqlConexion)
                myCommand.Parameters.AddWithValue("@ENTIDAD", If(EntidadActual, ""))
            Else
                myCommand = New SqlCommand("Select NRO_PROVEEDOR,RAZON_SOCIAL,CUIT from [PROVEEDORES] where CUIT=@CUIT", mysqlConexion)
            End If
            myCommand.Parameters.AddWithValue("@CUIT", If(CUIT, ""))

            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                Respuesta = Respuesta & "(PO " & myReader("NRO_PROVEEDOR") & ") " & myReader("RAZON_SOCIAL") & vbCrLf
            Loop
            ' The first reader must be closed before the second ExecuteReader on the same
            ' connection. SqlConnection allows one open reader at a time unless multiple active
            ' result sets are enabled.
            myReader.Close()
            If EsCliente = False Then
                myCommand = New SqlCommand("Select NRO_CLIENTE,CLIENTE,CUIT from [CLIENTES] where CUIT=@CUIT", mysqlConexion)
            Else
                ' For a client, the exclusion moves to CLIENTE, and every provider with the CUIT
                ' was already listed above.
                SQL = "Select NRO_CLIENTE,CLIENTE,CUIT from [CLIENTES] where CUIT=@CUIT and CLIENTE <> @ENTIDAD"
                myCommand = New SqlCommand(SQL, mysqlConexion)
                myCommand.Parameters.AddWithValue("@ENTIDAD", If(EntidadActual, ""))
            End If
            myCommand.Parameters.AddWithValue("@CUIT", If(CUIT, ""))
            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                Respuesta = Respuesta & "(CL " & myReader("NRO_CLIENTE") & ") " & myReader("CLIENTE") & vbCrLf
            Loop

            mysqlConexion.Close()

            Respuesta += vbCrLf

            CONTROL_CUIT_REPETIDO = Respuesta
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CONTROL_CUIT_REPETIDO", Err.Number, Err.Description, True, False)
            Err.Clear()
            If myReader IsNot Nothing Then myReader.Close()
            If mysqlConexion IsNot Nothing Then mysqlConexion.Close()
            CONTROL_CUIT_REPETIDO = "?"
        End Try
    End Function

    ''' <summary>
    ''' Copies the active user's rows from [FACTURACION DIRECTA], in ID_FD order, into [CC ITEMS]
    ''' under IdCC. It returns True when there are no rows or every insert succeeded.
    ''' </summary>
    Public Function INGRESAR_ITEMS_FAC_DIRECTA(ByVal IdCC As String) As Boolean
        Dim mysqlConexion As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim myCommand As SqlCommand
        Dim myReader As SqlDataReader
        Dim SQL As String
        Dim idart As String
        Dim idAlquiler As String
        Dim idNA As String
        Dim HuboFallo As Boolean = False

        Try
            myCommand = New SqlCommand
            mysqlConexion.Open()
            ' The active user's ALIAS is mapped to ID_USUARIO, because the staged rows are
            ' filtered by user ID.
            Dim idUsu As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
            myCommand = New SqlCommand("select * from [FACTURACION DIRECTA] where ID_USUARIO=@ID_USUARIO order by ID_FD", mysqlConexion)
            myCommand.Parameters.AddWithValue("@ID_USUARIO", If(idUsu, ""))
            myReader = myCommand.ExecuteReader
            idAlquiler = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "ALQUILER", True)
            idNA = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", "N/A", True)
            ' With no staged rows, the loop is skipped and HuboFallo stays False, so the result is
            ' True.
            If myReader.HasRows = False Then
                GoTo elfin
            End If
            Do While myReader.Read
                ' A line whose article is the "N/A" article is stored with the "ALQUILER"
                ' article's ID instead. Every other article ID is copied unchanged.
                If myReader("ID_ARTICULO") = idNA Then
                    idart = idAlquiler
                Else
                    idart = myReader("ID_ARTICULO")
                End If
                ' A failed insert does not stop the loop. The remaining staged lines are still
                ' copied, and the function then returns False.
                If INSERTAR_ITEM_CC(IdCC, idart, myReader) = False Then HuboFallo = True
            Loop
' Reached both after the loop and by the GoTo jump when there are no rows.
elfin:
            mysqlConexion.Close()

            INGRESAR_ITEMS_FAC_DIRECTA = Not HuboFallo
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("INGRESAR_ITEMS_FAC_DIRECTA", Err.Number, Err.Description, True, False)
            Err.Clear()
            If myReader IsNot Nothing Then myReader.Close()
            mysqlConexion.Close()
            INGRESAR_ITEMS_FAC_DIRECTA = False
        End Try
    End Function

    ''' <summary>
    ''' Inserts the reader's current row into [CC ITEMS] with the given IdCC and IdArticulo. Fila
    ''' must already be positioned by Read. The insert uses its own connection because the caller's
    ''' connection is busy with the open reader. The Using blocks dispose the command and connection
    ''' even when the insert fails, and a failure is reported and returned as False.
    ''' </summary>
    Private Function INSERTAR_ITEM_CC(ByVal IdCC As String, ByVal IdArticulo As String, ByVal Fila As SqlDataReader) As Boolean
        Try
            Using cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                cn.Open()
                Using cmd As New SqlCommand("insert into [CC ITEMS] (ID_CC,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH) " & _
                        "values (@ID_CC,@ID_ARTICULO,@DESCRIPCION,@PUNIT,@CANTIDAD,@PORC_IVA,@IVA,@TOTAL,@ID_PH)", cn)
                    cmd.Parameters.AddWithValue("@ID_CC", If(IdCC, ""))
                    cmd.Parameters.AddWithValue("@ID_ARTICULO", If(IdArticulo, ""))
                    ' DESCRIPCION goes through ToString, so a NULL becomes "". The other columns
                    ' are passed as the reader returns them, so a DBNull is sent as SQL NULL.
                    cmd.Parameters.AddWithValue("@DESCRIPCION", Fila("DESCRIPCION").ToString)
                    cmd.Parameters.AddWithValue("@PUNIT", Fila("PUNIT"))
                    cmd.Parameters.AddWithValue("@CANTIDAD", Fila("CANTIDAD"))
                    cmd.Parameters.AddWithValue("@PORC_IVA", Fila("PORC_IVA"))
                    cmd.Parameters.AddWithValue("@IVA", Fila("IVA"))
                    cmd.Parameters.AddWithValue("@TOTAL", Fila("TOTAL"))
                    cmd.Parameters.AddWithValue("@ID_PH", Fila("ID_PH"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            INSERTAR_ITEM_CC = True
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("INSERTAR_ITEM_CC", Err.Number, Err.Description, True, False)
            Err.Clear()
            INSERTAR_ITEM_CC = False
        End Try
    End Function

End Module
