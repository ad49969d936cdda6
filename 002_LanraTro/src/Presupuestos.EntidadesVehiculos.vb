' Handles the customer and vehicle lookups of the quote form, along with the cause and user
' combos, quote printing and the guard on the item grid. Picking a customer loads its tax
' condition, number and detail text from SQL, then relabels the item grid and shows the amounts
' and panels groups. Picking a vehicle refreshes its detail label and the parts button. On the
' lookup buttons, index 1 adds, 2 searches and 3 edits the chosen record under a record lock, then
' reloads that lookup for the edited ID and re-runs its value-changed handler. The item grid won't
' open an editor until customer, insurer, user and vehicle all hold real values, and it caps new
' rows at renglones.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls


Imports System.Math


Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm


    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False


    ''' <summary>
    ''' Each DataTable backs one lookup or grid. The constructor only names it; columns are added on
    ''' first load, as CreateDataTableVEHICULOS does when Refrescar is False.
    ''' </summary>
    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblTasasIva As New DataTable("TC")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblMonedas As New DataTable("MONEDAS")
    Dim tblIVA As New DataTable("IVA")
    Dim tblVehiculos As New DataTable("VEHICULOS")
    Dim tblSeguros As New DataTable("SEGUROS")
    Dim tblUsuarios As New DataTable("USUARIOS")
    Dim tblCausas As New DataTable("CAUSAS")
    Dim tblEP As New DataTable("EP")

    Dim tblItems As New DataTable("CP ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblAcciones As New DataTable("ACCIONES")


    Private mbCerrar As Boolean = False
    Private mbControlPaños As Boolean = False


    Dim Campos() As String = {"ID_PRE", "FECHA", "ID_ENTIDAD", "ID_TC", "LETRA", "TALONARIO", "NRO", "ID_MONEDA", "COT_MONEDA", "COT_FECHA", "OBSERVACIONES", "ID_TI", "SUBTOTAL", "DESCUENTO", "EXENTO", "GRAVADO", "IVA", "IVA21", "IVA27", "IVA105", "PER_IVA", "PER_IB", "PER_IB_PCIA", "IMP_INT", "TOTAL", "ANULADA_B", "CONTROL", "FECHA_VENC", "REFERENCIA", "DESC_PORC_B", "CONCEPTO_B", "PROVEEDOR_B", "ID_VEHICULO", _
                              "TIENE_OR_B", "ID_CAUSA", "ID_SEGURO", "ID_USUARIO", "NRO_PAÑOS", "REP_DESC", "REP_AJUSTADO", "MO_DESC", "MO_AJUSTADO", "MEC_DESC", "MEC_AJUSTADO", "OTROS_DESC", "OTROS_AJUSTADO", "TOTAL_AJUSTADO", "TOTAL_M", "TOTAL_C", "TOTAL_R", "TOTAL_O", "TURNO_B", "NRO_SINIESTRO", "CERRADO_B", "REP_SEGURO_B", "DIAS_TALTEDEX", "PLAZO_ENTREGA", "KMS", "TOTAL_S", "S_DESC", "S_AJUSTADO", "ID_EP"}

    Dim FG As KRN_FuncionesGenerales.FuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales

    Dim ActualizarImportes As Boolean = True
    Dim ActualizarImportesAjustado As Boolean = True

    Private m_cancelar As Boolean = False
    Dim ErrorDuplicarFotos As Boolean = False
    ''' <summary>
    ''' Row cap read by GridViewITEMS_ShowingEditor. With the value 80, the test RowCount - 1 &gt;
    ''' 80 blocks the new-item row once RowCount reaches 82; at 81 it still allows it.
    ''' </summary>
    Dim renglones As Integer = 80
    Dim NroCalendario As Integer = 1


    ''' <summary>
    ''' Also called directly from the edit button with e set to Nothing, which is safe because e is
    ''' never read.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.EditValueChanged
        Try
            If IsNothing(GridLookUpEditEntidades.Text) Then
                Stop
            End If

            ' The literal N/A entry, a bracketed null text such as "[Elija un Item]" and empty
            ' text all count as no customer, so the item rows are dropped instead of keeping lines
            ' priced for another customer.
            If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = "" Then
                ' BORRA RENGLONES
                tblItems.Clear()
            Else
                ' ACTUALIZA IVA DEL INTERESADO
                ACTUALIZAR_ENTIDAD()

                ' CONTROLA SI EL INTERESADO ESTA ACTIVO
                Dim Activo As String = DEVOLUCION_PRIMARIA_SQL(("Select ID_ENTIDAD,ACTIVO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue), "ACTIVO_B")
                ' The flag comes back as text, so both the English and the Spanish spelling of
                ' false are matched; any other text counts as active.
                If Activo = "False" Or Activo = "Falso" Then
                    ' This is only a warning: the inactive customer stays selected, and Exit Sub
                    ' just ends a handler that had nothing left to run.
                    If XtraMessageBox.Show("Tenga en cuenta que el interesado seleccionado se encuenta INACTIVO.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, so a failed lookup leaves the previous
            ' detail and tax values in place.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The customer's buttons are laid out as the vehicle's: 1 adds, 2 searches, 3 edits the chosen
    ''' one.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEntidades.ButtonClick
        ' ModoAddSimple and IdRegistroActual are form-level state shared with other code, so their
        ' values are kept here to be put back after the edit dialog.
        Dim ModoAddSimpleAnterior As Boolean
        Dim IdRegistroAnterior As String

        ' Index 0 has no action in this handler.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("ENTIDADES")
            Case 2
                ' TablaBuscar is set before LLAMAR_BUSQUEDA so the search runs against customers.
                TablaBuscar = "Clientes"
                LLAMAR_BUSQUEDA()
            Case 3
                ' Editing needs a real customer; the N/A entry, bracketed null text and empty text
                ' are rejected, as in the value-changed handler.
                If GridLookUpEditEntidades.Text.StartsWith("N/A") Or GridLookUpEditEntidades.Text.StartsWith("[") Or GridLookUpEditEntidades.Text = "" Then Exit Sub
                ModoAddSimpleAnterior = ModoAddSimple
                IdRegistroAnterior = IdRegistroActual

                ' Swaps in edit mode and the chosen ID for the time the dialog is open.
                ModoAddSimple = False
                IdRegistroActual = GridLookUpEditEntidades.EditValue

                If REGISTRO_BLOQUEADO("Entidades", IdRegistroActual) Then
                    XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ' The order matters: take the lock, run the dialog modally, dispose it,
                    ' release the lock, then reload only this customer's row so the lookup shows
                    ' the edited data.
                    INGRESAR_BLOQUEO("Entidades", IdRegistroActual)
                    AbmEntidades.ShowDialog()
                    AbmEntidades.Dispose()
                    BORRAR_BLOQUEO("Entidades", IdRegistroActual)
                    CreateDataTableENTIDADES(True, IdRegistroActual)

                    ModoAddSimple = ModoAddSimpleAnterior
                    IdRegistroActual = IdRegistroAnterior

                    ' Re-runs the selection logic so tax condition, detail label and grid captions
                    ' reflect anything changed in the dialog.
                    GridLookUpEditEntidades_EditValueChanged(GridLookUpEditEntidades, Nothing)
                End If
        End Select
    End Sub

    Private Sub GridLookUpEditEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEntidades.KeyDown
        ' Keys.Add is the keypad plus key, a shortcut for button 1.
        If e.KeyCode = Keys.Add Then ADD_ITEM("ENTIDADES")
    End Sub


    ''' <summary>
    ''' Each query filters on the selected EditValue, so callers must only reach here with a real
    ''' customer chosen. ResponsabilidadIVA and NroEntidad are form-level values shared with the
    ''' rest of the class.
    ''' </summary>
    Private Sub ACTUALIZAR_ENTIDAD()
        ' ACTUALIZAR IVA 
        ResponsabilidadIVA = DEVOLUCION_PRIMARIA_SQL("select ID_ENTIDAD,COND_IVA from [VISTA ENTIDADES] WHERE ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "COND_IVA")
        NroEntidad = DEVOLUCION_PRIMARIA_SQL(("Select ID_ENTIDAD,NRO_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue), "NRO_ENTIDAD")
        lblDetalleEntidad.Text = DEVOLUCION_DETALLE_ENTIDAD(DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "ENTIDAD_COMPLETA", GridLookUpEditEntidades.EditValue, False), False, -1)

        '' ACTUALIZAR FORMA DE PAGO
        Dim C As String = DEVOLUCION_PRIMARIA_SQL(("Select ID_ENTIDAD,PAGO_CONTADO_B from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue), "PAGO_CONTADO_B")

        ' ACTUALIZA IMPORTES HEADER GRILLA
        ACTUALIZA_HEADER_COLUMNAS()
        ' Both groups stay hidden until a real customer has been loaded at least once.
        GroupControlIMPORTES.Visible = True
        ' CONTROL PAÑOS
        GroupControlPAÑOS.Visible = True

    End Sub

    ''' <summary>
    ''' Only reached from ACTUALIZAR_ENTIDAD, which already excludes empty text, so empty text needs
    ''' no check here.
    ''' </summary>
    Private Sub ACTUALIZA_HEADER_COLUMNAS()
        If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or GridLookUpEditEntidades.Text.StartsWith("[") Then
            Exit Sub
        End If

        GridViewITEMS.Columns("PUNIT").Caption = "P.Unit.C/Iva" ' NO COLOCAR TILDES NI EÑES NI SIGNOS DE PUNTUACION
        GridViewITEMS.Columns("TOTAL").Caption = "Total.C/Iva" ' NO COLOCAR TILDES NI EÑES NI SIGNOS DE PUNTUACION

        ' SI ES "Monotributo/Exentos" OCULTA COLUMNAS
        HABILITAR_IMPORTES((False))

        ' The tax-rate editor is locked and set to the ID_TI of the rate row whose TI is '0'; the
        ' value goes through Text, not EditValue.
        GridLookUpEditIVA.Enabled = False
        GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")

    End Sub

    ''' <summary>
    ''' Prints the quote currently shown; the wait cursor is reset only after the report dialog
    ''' closes.
    ''' </summary>
    Private Sub EMITIR_PRESUPUESTO()
        Me.Cursor = Cursors.WaitCursor
        With Reportes

            ' Answering No picks the layout without unit prices; Yes picks the full one.
            If XtraMessageBox.Show("¿Desea imprimir los Precios Unitarios?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                ' VERSION SIN PRECIOS UNITARIOS
                .RPT_Name = PathRPT & "PreSimple.rpt"
            Else
                ' VERSION CON PRECIOS UNITARIOS
                .RPT_Name = PathRPT & "Pre.rpt"
            End If


            ' The record is found by talonario and number. CInt normalises the typed text, so
            ' "0003" is matched as 3, and non-numeric text throws here.
            .RPT_FiltroSQL = "{VISTA_PRE.ID_PRE}=" & DEVOLUCION_PRIMARIA_SQL(("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(txtNroTalonario.Text) & "' and NRO='" & CInt(txtNroComprobante.Text) & "'"), "ID_PRE")
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Parameters are joined with "&". DIAS_PRE is the day difference between the quote
            ' date and the due date; for example, the 1st to the 16th gives 15.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & "NRO_PRE=" & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&" & "EMPRESA_DETALLE=" & msLinea1 & vbCrLf & msLinea2 & vbCrLf & msLinea3 & "&" & "DIAS_PRE=" & DateDiff(DateInterval.Day, txtFechaComprobante.DateTime, txtFechaVencimiento.DateTime)

            .ShowDialog()
            .Dispose()
        End With

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Must be called once with Refrescar False, which adds the three columns and the grid columns,
    ''' before any refresh. A second False call would fail when adding columns that already exist.
    ''' Refresh calls only clear the rows.
    ''' </summary>
    Public Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean, Optional ByVal IdTabla As String = "-1") As DataTable
        ' POBLAR GRILLA
        If Refrescar = False Then
            'SOLAMENTE AGREGAR LOS CAMPOS
            tblVehiculos.Columns.Add("ID_VEHICULO", GetType(System.String))
            tblVehiculos.Columns.Add("PATENTE", GetType(System.String))
            tblVehiculos.Columns.Add("VEHICULO", GetType(System.String))

        Else
            ' ACTUALIZAR LA CONSULTA DE SQL
            tblVehiculos.Rows.Clear()
        End If

        Dim cmd As String

        ' ACTUALIZAR LA CONSULTA DE SQL
        If PARAMETRO_SISTEMA("SISBUS") = "S" Then
            ' With SISBUS set to "S" the lookup is kept small: a refresh loads only the vehicle
            ' with the given ID, and the first load asks for ID_VEHICULO=0. Otherwise every
            ' vehicle is loaded and IdTabla is ignored.
            If Refrescar = True Then
                cmd = "Select ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] where ID_VEHICULO=@ID_VEHICULO order by PATENTE"
            Else
                cmd = "Select ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] where ID_VEHICULO=0"
            End If

        Else
            cmd = "Select ID_VEHICULO,PATENTE,VEHICULO from [VISTA VEHICULOS] order by PATENTE"
        End If

        ' CMD ---> SQL SERVER
        Dim ConnectionDB As New SqlConnection(CadenaConexionSQLWindows)

        ' DATAADAPTER ---> QUE POBLARA EL DATASET CON LOS RESULTADOS DEL COMANDO SQL
        Dim DataAdapt As New SqlDataAdapter(cmd, ConnectionDB)
        ' The parameter is always added; the queries without @ID_VEHICULO simply don't use it. The
        ' value is passed as a string, "-1" by default.
        DataAdapt.SelectCommand.Parameters.AddWithValue("@ID_VEHICULO", IdTabla)

        ' DATASET
        Dim ds As New DataSet("consulta")

        Try
            ' CONEXION A BASE DE DATOS
            Try
                ' A failed open is only written to the console. The state check below then skips
                ' the fill, so the table is returned empty after a refresh clear.
                ConnectionDB.Open()
            Catch myerror As Exception
                Console.WriteLine(myerror.Message)
            End Try

            ' POBLAR DATASET
            If ConnectionDB.State = ConnectionState.Open Then

                Try
                    ' EJECUTAR SENTECIA SELECT DE SQL
                    DataAdapt.Fill(ds, "consulta")

                    ' CERRAR CONEXION A BASE DE DATOS
                    ConnectionDB.Close()

                    Dim Linea As Integer

                    '  POBLAR LA TABLA TEMPORAL
                    For Linea = 0 To ds.Tables("consulta").Rows.Count - 1
                        ' Rows are copied through CreateRow into tblVehiculos, so the editor keeps
                        ' the same DataTable instance across refreshes.
                        tblVehiculos.Rows.Add(CreateRow("VEHICULOS", ds.Tables("consulta").Rows(Linea)))
                    Next

                    ' Grid columns are built only on the first load; a refresh reuses them.
                    If Refrescar = False Then
                        ' COLUMNAS PARA EL COMBO
                        Dim colID_VEHICULO As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("ID_VEHICULO")
                        colID_VEHICULO.VisibleIndex = 0
                        ' The ID column exists only so ValueMember can bind; it is hidden from the
                        ' dropdown.
                        colID_VEHICULO.Caption = "?"
                        colID_VEHICULO.Visible = False

                        ' COLUMNAS PARA EL COMBO
                        Dim colPATENTE As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("PATENTE")
                        colPATENTE.VisibleIndex = 1
                        colPATENTE.Caption = "Patente"
                        colPATENTE.Width = 100

                        ' COLUMNAS PARA EL COMBO
                        Dim colVEHICULO As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("VEHICULO")
                        colVEHICULO.VisibleIndex = 1
                        colVEHICULO.Caption = "Vehículo"
                        colVEHICULO.Width = 300

                    End If


                    ' COMBO *****************************
                    With GridLookUpEditVEHICULOS.Properties
                        ' The editor stores ID_VEHICULO as its value and shows PATENTE as its
                        ' text, so the Text checks elsewhere compare against the plate.
                        .DataSource = tblVehiculos
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_VEHICULO"
                        .DisplayMember = "PATENTE"
                        .View.BestFitColumns()
                    End With
                    ' COMBO FIN *****************************


                Catch myerror As Exception
                    ' Fill or binding errors are passed to PROCESAR_ERROR; the partly filled table
                    ' is still returned.
                    PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, myerror.Message, True, False)
                End Try
            End If
            ' CERRAR CONEXION A BASE DE DATOS
            ConnectionDB.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableVEHICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Always returns the same tblVehiculos instance, whether it is full, partial or empty.
        Return tblVehiculos
    End Function

    ''' <summary>
    ''' Also called directly after the edit dialog to refresh the label for the edited vehicle.
    ''' </summary>
    Private Sub GridLookUpEditVEHICULOS_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditVEHICULOS.EditValueChanged
        Try
            ' Empty text or bracketed null text means no vehicle, and the label falls back to
            ' "...".
            If GridLookUpEditVEHICULOS.Text = "" Or GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
                lblDetalleVehiculos.Text = "..."
            Else
                lblDetalleVehiculos.Text = DEVOLUCION_DETALLE_VEHICULO2(GridLookUpEditVEHICULOS.EditValue)
            End If

            ' ACTUALIZA EL BOTON DE ACCESO A LAS CARGA DE REPUESTOS
            ACTUALIZAR_BOTON_REPUESTOS()

        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The parts button is hidden when no vehicle is chosen. It is shown only when all four lookups
    ''' hold a non-null value that doesn't start with "["; in every other case its visibility is
    ''' left as it was.
    ''' </summary>
    Private Sub ACTUALIZAR_BOTON_REPUESTOS()
        ' ACTUALIZA EL BOTON DE ACCESO A LAS CARGA DE REPUESTOS
        If GridLookUpEditVEHICULOS.Text = "" Or GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
            btnAsigRepuestos.Visible = False
        Else
            If IsNothing(GridLookUpEditEntidades.EditValue) Or IsNothing(GridLookUpEditSEGUROS.EditValue) Or IsNothing(GridLookUpEditUSUARIOS.EditValue) Or IsNothing(GridLookUpEditVEHICULOS.EditValue) Then
                Exit Sub
            Else
                ' String.Concat turns a customer value into text before the "[" test; the other
                ' three are known to be non-null at this point.
                If (String.Concat("", GridLookUpEditEntidades.EditValue.ToString()).StartsWith("[") Or GridLookUpEditSEGUROS.EditValue.ToString().StartsWith("[") Or GridLookUpEditUSUARIOS.EditValue.ToString().StartsWith("[") Or GridLookUpEditVEHICULOS.EditValue.ToString().StartsWith("[")) Then
                    Exit Sub
                Else
                    btnAsigRepuestos.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the box reveals the cause and claim-number fields and moves focus to the cause
    ''' combo. Unchecking only hides them, so values already entered are kept.
    ''' </summary>
    Private Sub txtTieneOR_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTieneOR.EditValueChanged
        If txtTieneOR.CheckState = CheckState.Checked Then

            lblCausa.Visible = True
            lblNroSiniestro.Visible = True
            txtNroSiniestro.Visible = True
            GridLookUpEditCAUSAS.Visible = True
            GridLookUpEditCAUSAS.Select()

        Else
            lblCausa.Visible = False
            lblNroSiniestro.Visible = False
            txtNroSiniestro.Visible = False
            GridLookUpEditCAUSAS.Visible = False

        End If
    End Sub

    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        Dim ModoAddSimpleAnterior As Boolean
        ' Kept as Integer, so the CInt below throws if IdRegistroActual holds text that isn't a
        ' number; the saved number is written back after the dialog.
        Dim IdRegistroAnterior As Integer

        Select Case e.Button.Index
            Case 0
            Case 1
                ' AGREGAR REGISTRO DESDE COMBO(ACCESO RAPIDO)
                ADD_ITEM("VEHICULOS")
            Case 2
                ' BUSCAR
                TablaBuscar = "Vehiculos"
                LLAMAR_BUSQUEDA()
            Case 3
                ' Only empty text blocks editing here; unlike the customer button, bracketed null
                ' text isn't checked.
                If GridLookUpEditVEHICULOS.Text = "" Then
                    Exit Sub
                End If
                ' SELECCIONADO FILTRADO POR ID
                ModoAddSimpleAnterior = ModoAddSimple
                IdRegistroAnterior = CInt(IdRegistroActual)

                ModoAddSimple = False
                IdRegistroActual = GridLookUpEditVEHICULOS.EditValue

                ' Same lock, dialog, unlock and reload sequence as the customer edit, using the
                ' "Vehículos" lock name.
                If REGISTRO_BLOQUEADO("Vehículos", IdRegistroActual) Then
                    XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    INGRESAR_BLOQUEO("Vehículos", IdRegistroActual)
                    AbmVehiculos.ShowDialog()
                    AbmVehiculos.Dispose()
                    BORRAR_BLOQUEO("Vehículos", IdRegistroActual)
                    CreateDataTableVEHICULOS(True, IdRegistroActual)


                    ModoAddSimple = ModoAddSimpleAnterior
                    IdRegistroActual = IdRegistroAnterior

                    ' RESTABLECE INTERESADO EN GRILLA
                    GridLookUpEditVEHICULOS_EditValueChanged(GridLookUpEditVEHICULOS, Nothing)
                End If
        End Select
    End Sub

    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        If e.KeyCode = Keys.Add Then
            ' AGREGAR REGISTRO DESDE COMBO(ACCESO RAPIDO)
            ADD_ITEM("VEHICULOS")
        End If
        ' Insert opens the vehicle search, the keyboard twin of button 2.
        If e.KeyCode = Keys.Insert Then
            ' BUSCAR
            TablaBuscar = "Vehiculos"
            LLAMAR_BUSQUEDA()
        End If
    End Sub

    ''' <summary>
    ''' CARGAR_COMBOBOX gets the table, editor, source, value field, display field and caption, plus
    ''' mbAddNewFlag and the refresh flag.
    ''' </summary>
    Public Function CreateDataTableCAUSAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblCausas, GridLookUpEditCAUSAS, "CAUSAS", "ID_CAUSA", "CAUSA", "Causa", mbAddNewFlag, Refrescar)
    End Function

    Private Sub GridLookUpEditCAUSAS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCAUSAS.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ' AGREGAR REGISTRO DESDE COMBO(ACCESO RAPIDO)
                ADD_ITEM("CAUSAS")
        End Select
    End Sub

    Private Sub GridLookUpEditCAUSAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCAUSAS.KeyDown
        If e.KeyCode = Keys.Add Then
            ' AGREGAR REGISTRO DESDE COMBO(ACCESO RAPIDO)
            ADD_ITEM("CAUSAS")
        End If
    End Sub

    Public Function CreateDataTableUSUARIOS(ByVal Refrescar As Boolean) As DataTable
        ' Users come from VISTA USUARIOS and are shown under the caption "Preparador".
        Return CARGAR_COMBOBOX(tblUsuarios, GridLookUpEditUSUARIOS, "VISTA USUARIOS", "ID_USUARIO", "USUARIO", "Preparador", mbAddNewFlag, Refrescar)
    End Function

    ''' <summary>
    ''' Cancels the cell editor until customer, insurer, user and vehicle all hold real values.
    ''' </summary>
    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor
        If IsNothing(GridLookUpEditEntidades.EditValue) Or IsNothing(GridLookUpEditSEGUROS.EditValue) Or IsNothing(GridLookUpEditUSUARIOS.EditValue) Or IsNothing(GridLookUpEditVEHICULOS.EditValue) Then
            e.Cancel = True
            Exit Sub
        Else
            ' This branch sets Cancel but doesn't exit; the row-cap check below can only set
            ' Cancel to True again.
            If (String.Concat("", GridLookUpEditEntidades.EditValue.ToString()).StartsWith("[") Or GridLookUpEditSEGUROS.EditValue.ToString().StartsWith("[") Or GridLookUpEditUSUARIOS.EditValue.ToString().StartsWith("[") Or GridLookUpEditVEHICULOS.EditValue.ToString().StartsWith("[")) Then
                e.Cancel = True
            End If
        End If


        ' sender is the item GridView itself, so RowCount and the focused row come from the grid
        ' being edited.
        Dim view As GridView = TryCast(sender, GridView)

        ' CANCELAR LA EDICION SI SUPERA LOS renglones
        If (view.RowCount - 1 > renglones) And view.IsNewItemRow(view.FocusedRowHandle) Then
            If XtraMessageBox.Show("Superó los items por comprobante ( " & renglones & " ), emita este comprobante y genere uno nuevo.", "Carga Comprobante", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

End Class
