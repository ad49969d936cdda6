Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model
Imports FuncionesGeneralesSIS.FG
Imports MySql.Data.MySqlClient
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.KRN_ManejoDeErrores
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports LanraTro.KRN_PadronWeb
Imports LanraTro.KRN_Ganancias
Imports LanraTro.KRN_RetencionIVA

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

#Region "EVENTOS DEL FORMULARIO"

    'Evento Load

    Private Sub OrdenDePago_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Establecemos si el proyecto esta en modo ADDINMEDIATE. Parametro que se configura en las propiedades del proyecto para establecer si el ingreso es
        'directamente al modo ADD (SI) o si queda el foco en el filtro (NO)
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True


        Call CreateDataTableENTIDADES(False)

        Call CreateDataTableCC(False)

        'Creamos y llenamos sin filtro las grids SALDOS; VALORES
        Me.GridControlSALDOS.ForceInitialize()


        Me.GridControlSALDOS.DataSource = Me.CreateDataTableSALDOS(False)


        'Creamos y llenamos sin filtro las grids SALDOS; VALORES
        Me.GridControlVALORES.DataSource = Me.CreateDataTableVALORES(False)


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'FUNCION QUE CREA Y CARGA EL DATASET TABLA TPE PARA EL RepositoryItemGridLookUpEditTPE
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        '1-CREAMOS Y LLENAMOS LA TABLA PARA EL RepositoryItemGridLookUpEditTPE
        RepositoryItemGridLookUpEditTPE.DataSource = Me.CreateDataTableTPE(False)

        AddHandler Me.RepositoryItemGridLookUpEditTPE.EditValueChanged, AddressOf Me.SeleccionValor

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'CREAMOS Y LLENAMOS LA TABLA PARA EL RepositoryItemGridLookUpEditCTACTE DE LA GRILLA DE SALDOS
        ''''''''''''''''''''''''''''''''''''''''''

        RepositoryItemGridLookUpEditCTACTE.DataSource = Me.CreateDataTableCTACTE(False)

        Me.ComboConceptos.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor


        'ESTABLECEMOS LOS PREFIJOS PARA EL CASO DE LA GRILLA DE SALDOS
        '   CONCEPTOS

        Me.ComboConceptos.Items.AddRange(New Object() {"Anticipo a Proveedores"})

        Me.GridControlSALDOS.RepositoryItems.Add(Me.ComboConceptos)


        Call CreateDataTable()

        'Controlar el Número de Liquidación y bloquear modificaciones a la misma
        If Not BloquearNroOP() Then
            Me.Close()
            Exit Sub
        End If


        'LLenamos el form con algunas variables globales
        txtEMPRESA.Text = msEmpresa
        txtCUIT_EMPRESA.Text = msCuitEmpresa
        lblConIva.Text = msIvaEmpresa

        'Verificamos si retiene IIBB
        KRN_PadronWeb.RetieneIB = USR_SQL.PARAMETRO_SISTEMA("AGPERIB")

        If KRN_PadronWeb.RetieneIB = "P" Then txtRetIIBB.BackColor = Drawing.Color.PowderBlue

        'Verificamos si retiene Ganancias.
        'En este caso y debido a que son seleccionadas de las PAGOS EFECTUADOS; la tabla PAGO EFECTUADOS y  RET GANANCIAS CREA-MODIFICA
        KRN_Ganancias.RetieneGanancias = USR_SQL.PARAMETRO_SISTEMA("AGRETGANANCIAS")

        If KRN_Ganancias.RetieneGanancias = "S" Then
            txtRetGan.BackColor = Drawing.Color.PowderBlue
            '   Si estoy en modo ADD ahora NO deuelvo el n° de registro ya que EXPORT ya lo incrementa
            If Not mbAddNewFlag Then
                Dim iNroRetencionX As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RETENCION GANANCIAS EMITIDAS", "NRO", "IMP_RETENC", CInt(txtNroOP.Text), False)
                If iNroRetencionX <> "..." Then
                    txtRetGan.Text = iNroRetencionX
                Else
                    txtRetGan.Text = "0,00"
                End If
            End If
        End If


        'Verificamos si retiene IVA
        '   En este caso y debido a que las retenciones se hacen en el pago de item y las ordenes de pagos que aplican saldos
        '    si hace calculos nuevos.

        KRN_RetencionIVA.RetieneIva = USR_SQL.PARAMETRO_SISTEMA("AGRETIVA")

        'FIN DE LA SECUENCIA DE ESTABLECIMIENTO DE VARIABLES =========================================================================================================================================================================================================================

        '###########################################################################################
        '## SI ESTAMOS EN MODO AGREGAR SETEAMOS LAS VARIABLES PARA TAL EFECTO
        If mbAddNewFlag = True Then

            Me.Text = Me.Text & " - NUEVO"

            CARGAR_TALONARIO()

            Me.GridLookUpEditENTIDADES.Select()

            'Verificamos si estamos en modo agregar y ADD INMEDIATE
            'ESTE CASO SE DA CUANDO ES LLAMADO DESDE EL PANEL DE ITEMS O CUANDO SE SELECCIONAN ITEMS EN LA CTACTE DEUDORA
            'O CUANDO SE SELECCIONAN SALDOS EN EL PANEL DE SALDOS PENDIENTES
            If IdRegistroActual = -2 Or IdRegistroActual = -3 Or IdRegistroActual = -4 Then

                If IdRegistroActual = -2 Then
                    'ESTO SE DA CUANDO ESTAMOS EN UN COMPROBANTE DE CONCEPTOS (CONCEPTOS-ITEMS-FACTURACION ORTOPEDIA-MAYOR MÀS IVA O RECIBOS)
                    Me.GridLookUpEditENTIDADES.EditValue = ComprobantesConcepto.GridLookUpEditEntidades.EditValue
                End If
                If IdRegistroActual = -3 Then
                    'ORDEN DE LIQUIDACION O LIQUIDACIONES PARTICULARES

                    'OCULTAMOS AUTOMATICAMENTE EL BOTON 1(AUTOMÁTICO)
                    Me.BOTONERA.Properties.Buttons(1).Visible = False

                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '   LIQUIDACIONES PARTICULARES (__.LoqueSea)-CAJA PSIQUIATRICO
                    Me.GridLookUpEditENTIDADES.EditValue = ComprobantesItem.GridLookUpEditEntidades.EditValue
                    Me.GridLookUpEditENTIDADES.Enabled = False
                    Me.btnAplicarSaldos.Enabled = False


                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    'AQUI AGREGAMOS EL ID_CTACTE DE LA LIQUIDACIÓN GENERADA!!!!!! A LA GRILLA DE SALDOS.
                    'TENER EN CUENTA QUE EN EL + O MENOS EST4O SERÁ 0

                    Me.GridViewSaldos.BeginDataUpdate()
                    'DOUBLE CLICK - CREANDO UN NUEVO REGISTRO DESDE CERO

                    Try
                        Dim iSQL As String = ""

                        iSQL = "insert into [OP-SALDOS] (NRO_OP,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & USR_SQL.MASCARA_CEROS(txtNroOP.Text, 8) & "," & 0 & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ComprobantesItem.txtTotal.Text) & ",'Anticipo Proveedores','" & TextoSQL(ComprobantesItem.txtTC.Text & " " & ComprobantesItem.txtLETRA.Text & " " & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text) & "','" & TextoSQL("OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text) & "'," & 0 & ")"

                        If Not USR_SQL.EJECUTAR_SQL(iSQL) Then Throw New Exception("EJECUTAR_SQL devolvió False")
                    Catch ex As Exception
                        Me.GridViewSaldos.EndDataUpdate()
                        Throw New Exception("AgregarItemSaldo Insert error: " + ex.ToString())
                    End Try

                    Me.GridViewSaldos.EndDataUpdate()

                    CreateDataTableSALDOS(True)

                    '   LuegoCalculamos el total de saldo de la tabla de saldos y la devolvemos a TotalSaldos
                    Call ACTUALIZAR_SALDO()

                    Me.RepositoryItemGridLookUpEditCTACTE.DataSource = Me.CreateDataTableCTACTE(True)

                    'Enero 2012: Se bloquean los datos
                    Me.GridControlSALDOS.Enabled = False


                End If
                If IdRegistroActual = -4 Then

                    'CARGAMOS EL CAMPO ENTIDADES CON EL ID DE LA ENTIDAD SELECCIONADA.
                    Me.GridLookUpEditENTIDADES.EditValue = SaldosPendientes.GridViewCOMPROBANTES.GetRowCellValue(SaldosPendientes.GridViewCOMPROBANTES.GetChildRowHandle(FilaEnfocadaSaldos, 0), "ID_ENTIDAD")
                End If

            End If
            'FIN DE LA SELECCIÓN DE  ITEMS O SALDOS EN MODO ADD

            'INICIO DE  GENERACION DE OP-XX DESDE SALDO PENDIENTE
            If IdRegistroActual = -6 Then
                'IMPORTANTE: EL NRO DE LIQUIDACION SE GENERA CUANDO CARGA EL FORMULARIO CON EL EVENTO LOAD
                If EstaAbierto(ComprobantesConcepto) Then
                    Me.GridLookUpEditENTIDADES.EditValue = ComprobantesConcepto.GridLookUpEditEntidades.EditValue
                Else
                    Me.GridLookUpEditENTIDADES.EditValue = ComprobantesItem.GridLookUpEditEntidades.EditValue
                End If

                Me.btnAplicarSaldos.Enabled = False

                Me.GridViewSaldos.BeginDataUpdate()

                'DOUBLE CLICK - CREANDO UN NUEVO REGISTRO DESDE CERO

                Try
                    Dim iSQL As String = ""
                    If EstaAbierto(ComprobantesConcepto) Then

                        iSQL = "insert into [OP-SALDOS] (NRO_OP,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & txtNroOP.Text & "," & 0 & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ComprobantesConcepto.txtTotal.Text) & ",'Anticipo a Proveedores','" & TextoSQL(ComprobantesConcepto.txtTC.Text & " " & ComprobantesConcepto.txtLETRA.Text & " " & ComprobantesConcepto.txtNroTalonario.Text & "-" & ComprobantesConcepto.txtNroComprobante.Text) & "','" & TextoSQL("OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text) & "'," & 0 & ")"
                    Else
                        Ref = "FCP-" & ComprobantesItem.txtLETRA.Text & "-" & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text
                        iSQL = "insert into [OP-SALDOS] (NRO_OP,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & USR_SQL.MASCARA_CEROS(txtNroOP.Text, 8) & "," & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * from [CTACTE] where ID_ENTIDAD=" & ComprobantesItem.GridLookUpEditEntidades.EditValue & " AND REFERENCIA='" & TextoSQL(Ref) & "' AND CONTROL='" & TextoSQL(Ref) & "'", "ID_CTACTE") & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(ComprobantesItem.txtTotal.Text) & ",'" & TextoSQL("Pago Saldos " & Ref) & "','" & TextoSQL(ComprobantesItem.txtTC.Text & " " & ComprobantesItem.txtLETRA.Text & " " & ComprobantesItem.txtNroTalonario.Text & "-" & ComprobantesItem.txtNroComprobante.Text) & "','" & TextoSQL(Ref) & "'," & 0 & ")"
                    End If

                    If Not USR_SQL.EJECUTAR_SQL(iSQL) Then Throw New Exception("EJECUTAR_SQL devolvió False")

                Catch ex As Exception
                    Me.GridViewSaldos.EndDataUpdate()
                    Throw New Exception("AgregarItemSaldo Insert error: " + ex.ToString())
                End Try

                Me.GridViewSaldos.EndDataUpdate()

                CreateDataTableSALDOS(True)

                '   LuegoCalculamos el total de saldo de la tabla de saldos y la devolvemos a TotalSaldos
                Call ACTUALIZAR_SALDO()
                'Actualizamos el datasource de la grilla de Saldos
                Me.RepositoryItemGridLookUpEditCTACTE.DataSource = Me.CreateDataTableCTACTE(True)

                'Enero 2012: Se bloquean los datos
                Me.GridControlSALDOS.Enabled = False

            End If
            'FIN DE  GENERACION DE OP-XX DESDE SALDO PENDIENTE


            If IdRegistroActual <> -6 Then
                Call BORRAR_GRILLAS()
            End If

            'NO MOSTRAMOS LOS BOTONES DE IMPRIMIR PDF E IMPRIMIR
            Me.BOTONERA.Properties.Buttons(2).Visible = False
            Me.BOTONERA.Properties.Buttons(3).Visible = False
            Me.BOTONERA.Properties.Buttons(4).Visible = False

            If IdRegistroActual <> -6 Then
                If NombreTablaGrillaPanel = "Entidades" Then
                    Me.GridLookUpEditENTIDADES.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                End If
            End If

            If KRN_Ganancias.RetieneGanancias = "S" Then
                txtRetGan.Enabled = True
            End If


            If KRN_RetencionIVA.RetieneIva = "S" Then
                txtRetIVA.Enabled = True
            End If

        Else
            '#########################################################################################################
            '## SI ESTAMOS EN MODO CONSULTA DESHABILITAMOS LA BOTONERA COMPLETA ##
            '#########################################################################################################
            Me.Text = Me.Text & " - CONSULTA"
            Me.BOTONERA.Properties.Buttons(0).Visible = False
            Me.BOTONERA.Properties.Buttons(1).Visible = False

            'Verifica que RET.II.BB. presenta importe y si retiene alguna o ambas, para no mostrar los botones.

            If KRN_PadronWeb.RetieneIB = "P" Or KRN_Ganancias.RetieneGanancias = "S" Then
                If Me.txtRetIIBB.Text <= 0 And Me.txtRetGan.Text <= 0 Then
                    Me.BOTONERA.Properties.Buttons(4).Visible = False
                Else
                    Me.BOTONERA.Properties.Buttons(4).Visible = True
                End If
            Else
                Me.BOTONERA.Properties.Buttons(4).Visible = False
            End If

            ' ''''''''''''''''''''''''''''''''''''''''''
            'Si la liquidación está señalada como negra, lo muestra en sus objetos
            If EnNegro = False Then
                Me.txtLETRA.ForeColor = Drawing.Color.Black
                Me.txtLETRA.BackColor = Drawing.Color.Transparent
                Me.lblEtiqueta.Text = "ORDEN DE PAGO"
            Else
                Me.txtLETRA.ForeColor = Drawing.Color.Red
                Me.txtLETRA.BackColor = Drawing.Color.Transparent
                Me.lblEtiqueta.Text = "NUESTRO PAGO"

            End If

            'DESHABILITAMOS LOS DOS PANELES SUPERIORES
            Me.PanelControl2.Enabled = False
            Me.PanelControl7.Enabled = False
            'ESCONDEMOS LAS LINEAS DE INGRESO DE NUEVOS REGISTROS A LAS GRILLAS
            Me.GridViewSaldos.OptionsView.NewItemRowPosition = NewItemRowPosition.None
            Me.GridViewValores.OptionsView.NewItemRowPosition = NewItemRowPosition.None

            'Dejo el Boton ADDSALDOS Invisible
            Me.btnAplicarSaldos.Enabled = False

            'Enero 2012: Se habilita el Datasource para visualización del nombre de la COLUMNA 1

            Me.RepositoryItemGridLookUpEditCTACTE.DataSource = Me.CreateDataTableCTACTE(True)


            GridViewSaldos.RefreshData()

            'REALIZAMOS UNA CONFIGURACION TOTAL DE LA GRILLA DE DEVENGAMIENTOS

            With Me.GridViewSaldos
                .Columns("ID_CTACTE").OptionsColumn.AllowEdit = False
                .Columns("DETALLE").OptionsColumn.AllowEdit = False
                .Columns("SALDO").OptionsColumn.AllowEdit = False
                .Columns("CONCEPTO").OptionsColumn.AllowEdit = False
            End With


            'CONFIGURAMOS LA GRILLA DE VALORES 
            With Me.GridViewValores
                .Columns("ID_TPE").OptionsColumn.AllowEdit = False
            End With

            'Verificamos si tiene una liquidacion de iibb y cargamos la renta en el label.
            Dim nRenta As String
            nRenta = DEVOLUCION_PRIMARIA_SQL("select OP,IMP_ALICUOTA FROM [RETENCIONES EMITIDAS] WHERE OP='OP-X-" & Replace(txtNroTalonario.Text & txtNroOP.Text, " ", "") & "'", "IMP_ALICUOTA")

            If nRenta = "..." Then
                Me.lblRetIIBB.Text = "Ret.II.BB.(" & SIS_FuncionesGenerales.FORMATO_IMPORTE("0") & "%)"
            Else
                Me.lblRetIIBB.Text = "Ret.II.BB.(" & Replace(SIS_FuncionesGenerales.FORMATO_IMPORTE(nRenta * 100), ".", ",") & "%)"

            End If
        End If

    End Sub

#End Region

#Region "FUNCIONES Y PASAJE DE DATOS A TABLA PUENTE"
    'Devuelve el texto con las comillas simples duplicadas para usarlo dentro de un literal SQL
    Private Shared Function TextoSQL(ByVal sTexto As String) As String
        If sTexto Is Nothing Then Return ""
        Return sTexto.Replace("'", "''")
    End Function

    'Función que crea, llena y muestra los datos de la OP en un formulario
    Function CreateDataTable() As DataTable

        Dim iSQLWin As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '1)CREAMOS LAS COLUMNAS VIRTUALES DE LA TABLA PUENTE PARA PODERLA ENLAZAR AL FORMULARIO

        'IMPORTAENTE: SI HAY ALGUNO CAMPO FECHA NO ES POSIBLE IDENTIFICAR SU TIPO DE DATO ESTO DEBE SER ASI DEL LADO DE LA PROGRAMACION
        'ACTENCION. A DIFERENCIA DE SQL O ACCESS NO SON CASE SENSITIVE. NO PONER MAYUSCULAS ENTRE [ ]

        'COMENZANDO EN LA COLUMNA DE INDICE 1, OBVIAMOS EL CAMPO ID TABLAXX, SI NO HAY UN ORD(SECUENCIAL) EN EL FORMULARIO.
        Dim nCol As Integer = 0
        Try
            tbl.Columns.Add(Campos(nCol), GetType(Integer))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Date))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(String))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(String))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Integer))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Double))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Double))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(String))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(String))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Boolean))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Double))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Integer))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Integer))
            nCol += 1
            tbl.Columns.Add(Campos(nCol), GetType(Integer))


        Catch ex As Exception
            Err.Clear()

        End Try

        '2)LLENAMOS Y ASOCIAMOS LA TABLA PUENTE DESDE LA BASE DE DATOS
        If mbAddNewFlag Then
            iSQLWin = "Select * from [OP] where " & Campos(0) & "=0"
        Else
            iSQLWin = "Select * from [OP] where " & Campos(0) & "=" & IdRegistroActual
        End If

        Dim ConexionSQLWin As New SqlConnection(CadenaConexionSQLWindows)
        Dim SqlComand As New SqlDataAdapter(iSQLWin, ConexionSQLWin)
        Dim datasetWindows As New DataSet("consulta")

        Try
            'Verificamos si esta disponible o abrimos la conexión
            Try
                ConexionSQLWin.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try

            If ConexionSQLWin.State = ConnectionState.Open Then
                Try

                    '   Recibe lo que vaya a buscar y lo llena (Fill) a un DataSet
                    SqlComand.Fill(datasetWindows, "consulta")

                    'Cerramos la conexion con la B.D
                    ConexionSQLWin.Close()

                    'Aqui la tabla puente recibe los valores del DataSet
                    For nRow As Integer = 0 To datasetWindows.Tables.Item("consulta").Rows.Count - 1
                        'con la funcion CREAROW creamos y enlazamos los datos que se almacenan luego en la TblPuente
                        tbl.Rows.Add(CreateRow(NombreTabla, datasetWindows.Tables.Item("consulta").Rows(nRow)))
                    Next

                    'ANALIZAMOS SI LA VENTANA ESTA CARGADA EN MODO ADD O NO(EDIT O VIEW)
                    If mbAddNewFlag Then
                        txtFechaEnLetras.Text = Format(FG.DEVOLVER_FECHA_SERVER(False), "dddd, dd MMMM yyyy")
                        txtFecha.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                    Else
                        txtFechaEnLetras.Text = Format(tbl.Rows(0).Item("FECHA_OP"), "dddd, dd MMMM yyyy")
                        txtFecha.Text = tbl.Rows(0).Item("FECHA_OP")
                    End If

                    If mbAddNewFlag Then
                        txtNroOP.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_OP(), 8)
                        Me.GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)
                    Else
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0).Item("TALONARIO").ToString, 4) & " - "
                        txtNroOP.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0).Item("NRO_OP").ToString, 8)

                        'CENTRO COSTOS
                        Me.GridLookUpEditCC.EditValue = tbl.Rows(0).Item("ID_CC")
                    End If

                    '--------------------------------------------------------------------------------------
                    'CREAMOS LOS DATA BINDINGS:  CONTROL (EJEMPLO: TXTNROOP) TABLA,COLUMNA PUENTE
                    '--------------------------------------------------------------------------------------

                    GridLookUpEditENTIDADES.DataBindings.Add("EditValue", tbl, Campos(4))

                    Me.txtTotalSaldos.DataBindings.Add("EditValue", tbl, Campos(5))
                    Me.txtTotalOP.DataBindings.Add("EditValue", tbl, Campos(6))
                    Me.txtObservaciones.DataBindings.Add("EditValue", tbl, Campos(7))


                    'en modo ADD deshabilito la propiedad de SOLO LECTURA.
                    If mbAddNewFlag Then
                        Me.GridLookUpEditCC.Enabled = True

                    Else
                        If tbl.Rows(0).Item("N_B").ToString = "False" Or tbl.Rows(0).Item("N_B").ToString = "Falso" Then
                            EnNegro = False
                        Else
                            EnNegro = True
                        End If

                        Me.txtRetIIBB.DataBindings.Add("EditValue", tbl, Campos(10))
                        Me.GridLookUpEditCC.Enabled = False

                        If KRN_Ganancias.RetieneGanancias = "S" Then
                            txtRetGan.Text = USR_SQL.DEVOLUCION_PRIMARIA("RET GANANCIAS", "NRO", "IMP_RETENC", CInt(txtNroOP.Text), False)
                        End If
                    End If
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
                End Try
            End If

            ConexionSQLWin.Dispose()

        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function

#End Region

End Class
