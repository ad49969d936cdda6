' Edits one vehicle record of the VEHICULOS table, in new mode or modify mode depending on
' ModoAddSimple at load. Load fills the vehicle-structure, color and paint-brand lookups.
' CreateDataTable then reads the record into tbl and binds each editor to a column of it, picking
' the plate editor (common, Mercosur or VIN) from the shape of the stored plate. Saving never
' reads tbl back: ACTUALIZAR_REGISTRO validates the editors' current text and values and runs a
' parameterized INSERT or UPDATE. F11/F12 and the BOTONERA buttons set the m_ flags and call
' Close, and FormClosing reads those flags to decide whether to save, stay open or close, while
' shared module variables such as IdRegistroActual, ValorNuevoSimple and ModoAddSimple carry IDs
' and new values between this form and the dialogs it opens.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Public Class AbmVehiculos
    ''' <summary>
    ''' Name of the edited table, also used as the key by which CreateRow recognises a VEHICULOS
    ''' row.
    ''' </summary>
    Private Const NombreTabla As String = "VEHICULOS"
    ''' <summary>
    ''' When True, FormClosing asks before saving pending changes; GUARDAR and CERRAR both clear it,
    ''' so their closes never prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Pending-change flag read by FormClosing; in this class only GUARDAR sets it to True, so
    ''' closing with the window's close button leaves it False.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Result of the save decision; ACTUALIZAR_REGISTRO sets it True on entry and back to False on
    ''' each validation refusal.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Holds the edited record. Its columns follow the order of Campos, and CreateRow, the bindings
    ''' and the INSERT/UPDATE text all index Campos by position, so reordering Campos changes every
    ''' one of them.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' Data source of the vehicle lookup, filled by CreateDataTableVEHICULOS with the columns ID_VE
    ''' and VEHICULO.
    ''' </summary>
    Dim tblVehiculosEstructura As New DataTable("VEHICULOS-ESTRUCTURA")
    Dim tblColores As New DataTable("COLORES")
    Dim tblMP As New DataTable("COLORES PINTURA")
    'GENERALES
    Private Campos() As String = {"ID_VEHICULO", "ID_VE", "PATH_FOTO", "ID_COLOR", "AÑO", "CHASIS", "PATENTE", "ID_MP", "COD_PINTURA", "VARIANTE", "BARNIZ", "PINTURA", "PERSONAL", "OBSERVACIONES"}
    ''' <summary>
    ''' True in new mode; copied from ModoAddSimple at load and read by the record query, the lookup
    ''' loaders, the duplicate checks, the SQL builder and the Validating handlers.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR; it is what lets FormClosing close the form when there are no pending
    ''' changes.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Only UserClosing is handled, which covers the Close calls made by CERRAR and GUARDAR. With
    ''' pending changes and confirmation on, the user picks Yes/No/Cancel; with pending changes and
    ''' confirmation off, the record is saved directly; with no pending changes, the form closes
    ''' only if m_cancelar is set. A failed ACTUALIZAR_REGISTRO cancels the close, so the user stays
    ''' on the form with the offending field focused.
    ''' </summary>
    Private Sub AbmVehiculos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True

                        Case Windows.Forms.DialogResult.No
                            m_guardar = False

                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                'NO HAY CAMBIOS....
                If Not m_cancelar Then
                    ' With no pending changes and no CERRAR call, as when the window's close
                    ' button is used, the close is refused; F12 or the Salir button is the way
                    ' out.
                    e.Cancel = True
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Form-level hotkeys: F12 leaves without saving and F11 saves and closes, the same as the
    ''' matching BOTONERA captions.
    ''' </summary>
    Private Sub AbmVehiculos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' The order matters. mbAddNewFlag is set first because the color and paint-brand loaders pass
    ''' it to CARGAR_COMBOBOX, and all three lookups are filled before CreateDataTable binds their
    ''' EditValue to tbl's ID columns.
    ''' </summary>
    Private Sub AbmVehiculos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ModoAddSimple = True Then mbAddNewFlag = True
        CreateDataTableVEHICULOS(False)
        CreateDataTableCOLORES(False)
        CreateDataTableMP(False)
        CreateDataTable()

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            ' Switching to 1 and back to 0 makes SelectedIndexChanged run for index 0 even when
            ' the group already starts at 0, so the common-plate editor is shown, cleared and
            ' focused.
            RadioGroupPatente.SelectedIndex = 1
            RadioGroupPatente.SelectedIndex = 0
            ' The third BOTONERA button is hidden in new mode.
            BOTONERA.Properties.Buttons(2).Visible = False
        Else
            Me.Text = Me.Text & " - MODIFICACION"
            ' In modify mode CreateDataTable fixes the plate kind from the stored plate, and the
            ' user cannot switch it.
            RadioGroupPatente.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Copies a source row into an Object array in the column order of the target DataTable, ready
    ''' for Rows.Add. For VEHICULOS the order is that of Campos; any table name other than the two
    ''' handled returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() _
                {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), _
               dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13))}
            Case "VEHICULOS-ESTRUCTURA"
                Return New Object() {dr("ID_VE"), dr("VEHICULO")}

        End Select
        Return Nothing
    End Function
    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
   
    ''' <summary>
    ''' Both loaders hand CARGAR_COMBOBOX the lookup's table, ID column and display column; ADD_ITEM
    ''' passes Refrescar True after a new item is added.
    ''' </summary>
    Function CreateDataTableCOLORES(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblColores, GridLookUpEditCOLORES, "COLORES", "ID_COLOR", "COLOR", "Colores", mbAddNewFlag, Refrescar)
    End Function
    Function CreateDataTableMP(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblMP, GridLookUpEditMP, "MARCAS PINTURA", "ID_MP", "MP", "Marca de Pintura", mbAddNewFlag, Refrescar)
    End Function
    ''' <summary>
    ''' Loads the current record into tbl and binds the editors to it. A failed open is reported and
    ''' loading is skipped. Any error while filling or binding is reported through PROCESAR_ERROR,
    ''' and the function still returns tbl.
    ''' </summary>
    Function CreateDataTable() As DataTable
        Dim i As Integer = 0

        'definicion de columnas
        Try
            ' Columns are added in Campos order, with i stepping through it. If this runs again on
            ' the same tbl, the first duplicate column name throws and the Catch skips the rest,
            ' leaving the existing columns in place.
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1 'ID_VEHICULO
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1 'ID_VE 
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'PATH_FOTO
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1 'ID_COLOR
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1 'AÑO
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'CHASIS
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'PATENTE
            tbl.Columns.Add(Campos(i), GetType(Int32)) : i += 1 'ID_MP
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'COD_PINTURA
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'VARIANTE
            tbl.Columns.Add(Campos(i), GetType(Double)) : i += 1 'BARNIZ
            tbl.Columns.Add(Campos(i), GetType(Double)) : i += 1 'PINTURA
            tbl.Columns.Add(Campos(i), GetType(String)) : i += 1 'PERSONAL
            tbl.Columns.Add(Campos(i), GetType(String)) 'OBSERVACIONES
        Catch
            Err.Clear()
        End Try

        Dim sql As String
        If mbAddNewFlag Then
            ' New mode queries ID_VEHICULO=0 rather than a real ID, so tbl receives no row unless
            ' one with ID 0 exists.
            sql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            ' The caller must set IdRegistroActual before opening the form in modify mode.
            sql = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & IdRegistroActual
        End If
        Dim dbconn As New SqlConnection(CadenaConexionSQLWindows)
        Dim sqlDBAdapter As SqlDataAdapter = New SqlDataAdapter(sql, dbconn)
        Dim dbSet As DataSet = New DataSet("consulta")
        Try
            ' ABRIR CONEXION
            Try
                ' A failed open is reported. The State check below then skips loading, and the
                ' form shows no record.
                dbconn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
            End Try

            If dbconn.State = ConnectionState.Open Then
                Try
                    sqlDBAdapter.Fill(dbSet, "consulta")
                    'cierro conexion
                    dbconn.Close()
                    'fin de modulo
                    Dim cont As Integer
                    ' Rows go through CreateRow instead of tbl being filled directly, so tbl keeps
                    ' the column types declared above.
                    For cont = 0 To dbSet.Tables("consulta").Rows.Count - 1 ' creo filas
                        tbl.Rows.Add(CreateRow(NombreTabla, dbSet.Tables("consulta").Rows(cont)))
                    Next
                    ' Only one plate editor is bound, the one matching the plate kind; in new mode
                    ' that is txtPatente.
                    If mbAddNewFlag Then
                        txtPatente.DataBindings.Add("EditValue", tbl, Campos(6))
                        ' The current year is preset before txtAño is bound further down.
                        txtAño.Text = Today.Year
                    Else
                        ' The plate kind is inferred from the stored text. Six characters select
                        ' the common plate. Otherwise the first seven characters are tested as
                        ' letter, letter, digit, digit, digit, letter, letter, using ASCII 65–90
                        ' for A–Z and 48–57 for 0–9: "AB123CD" passes and selects Mercosur, and
                        ' anything else selects VIN, lowercase letters included. SelectedIndex is
                        ' set before each binding, so the handler clears the editor before the
                        ' stored value is shown.
                        If Len(tbl.Rows(0)("PATENTE").ToString) = 6 Then
                            RadioGroupPatente.SelectedIndex = 0 'SE CARGA EL DE PATENTE COMUN
                            txtPatente.Visible = True
                            PictureEditPatente.Visible = True
                            txtPatente.DataBindings.Add("EditValue", tbl, Campos(6))
                            txtPatente.Enabled = False
                        Else
                            'VERIFICO SI ES MERCOSUR O VIN
                            Dim L1 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 1, 1)
                            Dim L2 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 2, 1)
                            Dim N1 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 3, 1)
                            Dim N2 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 4, 1)
                            Dim N3 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 5, 1)
                            Dim L3 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 6, 1)
                            Dim L4 As Char = Mid(CStr(tbl.Rows(0)("PATENTE")), 7, 1)
                            If Asc(L1) >= 65 And Asc(L1) <= 90 And (Asc(L2) >= 65 And Asc(L2) <= 90) And (Asc(N1) >= 48 And Asc(N1) <= 57) And (Asc(N2) >= 48 And Asc(N2) <= 57) And (Asc(N3) >= 48 And Asc(N3) <= 57) And (Asc(L3) >= 65 And Asc(L3) <= 90) And (Asc(L4) >= 65 And Asc(L4) <= 90) Then
                                RadioGroupPatente.SelectedIndex = 1
                                txtPatenteMercosur.Visible = True
                                txtPatenteMercosur.DataBindings.Add("EditValue", tbl, Campos(6))
                                txtPatenteMercosur.Enabled = False
                            Else
                                RadioGroupPatente.SelectedIndex = 2
                                txtVIN.DataBindings.Add("EditValue", tbl, Campos(6))
                                txtVIN.Visible = True
                            End If
                            txtVIN.Enabled = False
                        End If
                    End If


                    ' Modify mode reaches this point only if tbl holds a row, because Rows(0)
                    ' above throws otherwise and the inner Catch reports it, leaving these editors
                    ' unbound.
                    GridLookUpEditVEHICULOS.DataBindings.Add("EditValue", tbl, Campos(1)) 'ID_VE 
                    GridLookUpEditCOLORES.DataBindings.Add("EditValue", tbl, Campos(3)) 'ID_COLOR 
                    txtAño.DataBindings.Add("EditValue", tbl, Campos(4)) 'AÑO
                    txtCHASIS.DataBindings.Add("EditValue", tbl, Campos(5)) 'CHASIS
                    GridLookUpEditMP.DataBindings.Add("EditValue", tbl, Campos(7)) 'ID_MP 
                    txtCodigoPintura.DataBindings.Add("EditValue", tbl, Campos(8)) 'COD_PINTURA
                    txtVariante.DataBindings.Add("EditValue", tbl, Campos(9)) 'VARIANTE
                    txtGrBarniz.DataBindings.Add("EditValue", tbl, Campos(10)) 'BARNIZ
                    txtGrPintura.DataBindings.Add("EditValue", tbl, Campos(11)) 'PINTURA
                    txtFormulaPersonal.DataBindings.Add("EditValue", tbl, Campos(12)) 'PERSONAL
                    txtObservacionesPintura.DataBindings.Add("EditValue", tbl, Campos(13)) 'OBSERVACIONES
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), ex.Message, True, False)
                End Try

            End If
            dbconn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function
    ''' <summary>
    ''' Fills the vehicle lookup from [VISTA VEHICULOS-ESTRUCTURA], sorted by VEHICULO. The first
    ''' call (Refrescar False) creates the table's columns and the grid columns. Later calls from
    ''' ADD_ITEM only clear and refill the rows, since adding the same column names again would
    ''' throw.
    ''' </summary>
    Function CreateDataTableVEHICULOS(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblVehiculosEstructura.Columns.Add("ID_VE", GetType(String))
            tblVehiculosEstructura.Columns.Add("VEHICULO", GetType(String))
        Else
            tblVehiculosEstructura.Rows.Clear()
        End If


        Dim sqlVEHICULOS As String

        sqlVEHICULOS = "Select ID_VE,VEHICULO from [VISTA VEHICULOS-ESTRUCTURA] ORDER BY VEHICULO"

        Dim dbconnVEHICULOS As New SqlConnection(CadenaConexionSQLWindows)
        Dim sqlDBAdapterVEHICULOS As SqlDataAdapter = New SqlDataAdapter(sqlVEHICULOS, dbconnVEHICULOS)
        Dim dbSetVEHICULOS As DataSet = New DataSet("consulta")
        Try
            ' ABRIR CONEXION
            Try
                dbconnVEHICULOS.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableVEHICULOS", CStr(Err.Number), ex.Message, True, False)
            End Try

            If dbconnVEHICULOS.State = ConnectionState.Open Then
                Try
                    sqlDBAdapterVEHICULOS.Fill(dbSetVEHICULOS, "consulta")
                    'cierro conexion
                    dbconnVEHICULOS.Close()
                    'fin de modulo
                    Dim cont As Integer
                    For cont = 0 To dbSetVEHICULOS.Tables("consulta").Rows.Count - 1 ' creo filas
                        tblVehiculosEstructura.Rows.Add(CreateRow("VEHICULOS-ESTRUCTURA", dbSetVEHICULOS.Tables("consulta").Rows(cont)))
                    Next
                    ' Grid columns are added only once. ID_VE is kept but hidden, so the dropdown
                    ' shows only the vehicle names.
                    If Not Refrescar Then
                        'Creo la columna ID_VE
                        Dim colID_VE As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("ID_VE")
                        colID_VE.VisibleIndex = 0
                        colID_VE.Caption = "?"
                        colID_VE.Visible = False

                        'Creo la columna VEHICULO
                        Dim colVEHICULOS As GridColumn = GridLookUpEditVEHICULOS.Properties.View.Columns.AddField("VEHICULO")
                        colVEHICULOS.VisibleIndex = 1
                        colVEHICULOS.Caption = "Vehículo"

                    End If
                    ' ValueMember makes EditValue the row's ID_VE, which ACTUALIZAR_REGISTRO saves
                    ' as @ID_VE. The NullText shown when nothing is chosen starts with "[", and
                    ' the save treats such text as missing.
                    With GridLookUpEditVEHICULOS.Properties
                        .DataSource = tblVehiculosEstructura
                        .DisplayMember = "Vehículo"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_VE"
                        .DisplayMember = "VEHICULO"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableVEHICULOS", CStr(Err.Number), ex.Message, True, False)
                End Try

            End If
            dbconnVEHICULOS.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableVEHICULOS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblVehiculosEstructura
    End Function

    ''' <summary>
    ''' Opens a dialog to add a lookup item and, if one was added, refreshes that lookup and selects
    ''' the new item. The dialogs communicate through shared variables: ValorNuevoSimple is cleared
    ''' here and filled by the dialog, and mRegistroSimple tells the generic RegistroSimple dialog
    ''' which table, ID column and name column to use. Each branch first checks the TBL_ADD
    ''' permission and leaves without opening anything if it is refused.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        ' TablaCombo is compared in upper case; names not listed fall to Case Else and do nothing.
        Select Case UCase(TablaCombo)
            Case "MP"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Marcas de Pintura"
                mRegistroSimple.frmLabel = "Marca"
                mRegistroSimple.frmNombreTabla = "MARCAS PINTURA"
                mRegistroSimple.frmNombreIdRegistro = "ID_MP"
                mRegistroSimple.frmNombreRegistro = "MP"
                AgregaItem = True
                IdNexoItem = 0
                ' ValorNuevoSimple was cleared at the top of this method, so this test always
                ' passes here.
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    ' A non-empty value means the dialog added an item. DEVOLUCION_PRIMARIA then
                    ' looks it up against the name column (MP or COLOR) to get the ID to select.
                    If Not ValorNuevoSimple = "" Then
                        'Cargo el Tbl con el nuevo registro y acutlizo lookup
                        CreateDataTableMP(True)
                        If Not ValorNuevoSimple Is Nothing Then
                            GridLookUpEditMP.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                        End If
                        ValorNuevoSimple = ""
                    End If
                End If
            Case "COLORES"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Colores"
                mRegistroSimple.frmLabel = "Color Vehículo"
                mRegistroSimple.frmNombreTabla = "COLORES"
                mRegistroSimple.frmNombreIdRegistro = "ID_COLOR"
                mRegistroSimple.frmNombreRegistro = "COLOR"
                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If Not ValorNuevoSimple = "" Then
                        'Cargo el Tbl con el nuevo registro y acutlizo lookup
                        CreateDataTableCOLORES(True)
                        If Not ValorNuevoSimple Is Nothing Then
                            GridLookUpEditCOLORES.EditValue = DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                        End If
                        ValorNuevoSimple = ""
                    End If
                End If
            Case "VEHICULOS-ESTRUCTURA"
                If Not AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' ModoAddSimple makes AbmVehiculosEstructura open in new mode, the same flag this
                ' form's Load reads, and it is reset once that dialog closes.
                ModoAddSimple = True
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    EsProveedor = True
                    AbmVehiculosEstructura.ShowDialog()
                    AbmVehiculosEstructura.Dispose()
                    ModoAddSimple = False
                    If Not ValorNuevoSimple = "" Then
                        'Cargo el Tbl con el nuevo registro y acutlizo lookup
                        CreateDataTableVEHICULOS(True)
                        If Not ValorNuevoSimple Is Nothing Then
                            ' Unlike the other branches, the value is assigned directly as
                            ' EditValue and so is matched against ID_VE. This form does the same
                            ' for its own callers, leaving a new record's ID in ValorNuevoSimple
                            ' after an insert.
                            GridLookUpEditVEHICULOS.EditValue = ValorNuevoSimple
                        End If
                        ValorNuevoSimple = ""
                    End If
                End If
            Case Else
        End Select

    End Sub
    ''' <summary>
    ''' Button 0 is the dropdown and needs nothing; button 1, the plus button, opens the add dialog
    ''' for colors.
    ''' </summary>
    Private Sub GridLookUpEditCOLORES_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCOLORES.ButtonClick
        Select Case e.Button.Index
            Case 0 'Combo 

            Case 1 'MAS  (+)

                ADD_ITEM("COLORES")
        End Select

    End Sub
    ''' <summary>
    ''' The keypad plus key opens the same add dialog as the plus button.
    ''' </summary>
    Private Sub GridLookUpEditCOLORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCOLORES.KeyDown
        Select Case e.KeyCode
            Case Keys.Add
                ADD_ITEM("COLORES")
        End Select

    End Sub
    ''' <summary>
    ''' The plus button of the vehicle lookup opens AbmVehiculosEstructura through ADD_ITEM.
    ''' </summary>
    Private Sub GridLookUpEditVEHICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVEHICULOS.ButtonClick
        Select Case e.Button.Index
            Case 0 'Combo 

            Case 1 'MAS  (+)

                ADD_ITEM("VEHICULOS-ESTRUCTURA")
        End Select

    End Sub
    ''' <summary>
    ''' The keypad plus key here matches the vehicle lookup's plus button.
    ''' </summary>
    Private Sub GridLookUpEditVEHICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVEHICULOS.KeyDown
        Select Case e.KeyCode
            Case Keys.Add

                ADD_ITEM("VEHICULOS-ESTRUCTURA")
        End Select

    End Sub
    ''' <summary>
    ''' Validates the editors and writes the record, returning True only after the statement has
    ''' run. Checks run in a fixed order: plate, vehicle, color, duplicate plate. The first failure
    ''' shows a message, focuses the field, sets m_guardar False and returns False, which makes
    ''' FormClosing keep the form open. Any exception is shown and also returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            Dim Campo As String
            ' Campo is the plate from the editor of the selected kind with every space removed; it
            ' is the value stored and checked for duplicates, while the empty test uses the raw
            ' text.
            If RadioGroupPatente.SelectedIndex = 0 Then
                Campo = Replace(txtPatente.Text, " ", "")
                If txtPatente.Text = "" Then
                    If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtPatente.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            ElseIf RadioGroupPatente.SelectedIndex = 1 Then
                'MERCOSUR
                Campo = Replace(txtPatenteMercosur.Text, " ", "")
                If txtPatenteMercosur.Text = "" Then
                    If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtPatenteMercosur.Select()
                        m_guardar = False
                        Return False
                    End If
                End If

            Else
                Campo = Replace(txtVIN.Text, " ", "")
                If txtVIN.Text = "" Then
                    If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtVIN.Select()
                        m_guardar = False
                        Return False
                    End If
                End If

            End If

            ' A lookup counts as unset when its text is empty or begins with "[", which covers the
            ' NullText "[Elija un Item]" set for the vehicle lookup.
            If GridLookUpEditVEHICULOS.Text = "" Or GridLookUpEditVEHICULOS.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditVEHICULOS.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If GridLookUpEditCOLORES.Text = "" Or GridLookUpEditCOLORES.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditCOLORES.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The paint brand is optional: when unset, it becomes the ID of the MARCAS PINTURA row
            ' named "N/A".
            If GridLookUpEditMP.Text = "" Or GridLookUpEditMP.Text.StartsWith("[") Then
                GridLookUpEditMP.EditValue = DEVOLUCION_PRIMARIA("MARCAS PINTURA", "MP", "ID_MP", "N/A", True)
            End If
            ' In new mode any existing row with the same plate blocks the save.
            If mbAddNewFlag Then
                If CANTIDAD_REGISTROS("Select PATENTE from [VEHICULOS] where PATENTE=" & "'" & Replace(Campo, "'", "''") & "'") > 0 Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        If RadioGroupPatente.SelectedIndex = 0 Then
                            txtPatente.Select()
                        Else
                            txtPatenteMercosur.Select()
                        End If

                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' In modify mode a match blocks the save only when it belongs to another record.
                ' For example, editing record 15 with its plate unchanged finds one row whose ID
                ' "15" equals IdRegistroActual, so the save goes ahead; taking a plate already
                ' held by record 20 is refused.
                If CANTIDAD_REGISTROS("Select PATENTE from [VEHICULOS] where PATENTE=" & "'" & Replace(Campo, "'", "''") & "'") > 0 And DEVOLUCION_PRIMARIA(NombreTabla, "PATENTE", "ID_VEHICULO", Campo, True) <> IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        GridLookUpEditVEHICULOS.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            'ALTA
            Dim dbconn As New SqlConnection(CadenaConexionSQLWindows)
            Dim dbcomm As New SqlCommand
            Dim sql As String
            Dim da As SqlDataReader

            ' The INSERT lists Campos(1) to Campos(13) and leaves out ID_VEHICULO. The UPDATE sets
            ' the same columns, and the WHERE added below targets the row by @ID_VEHICULO.
            If mbAddNewFlag Then

                sql = "insert into [" & NombreTabla & "] ("
                sql = sql & Campos(1) & ","
                sql = sql & Campos(2) & ","
                sql = sql & Campos(3) & ","
                sql = sql & Campos(4) & ","
                sql = sql & Campos(5) & ","
                sql = sql & Campos(6) & ","
                sql = sql & Campos(7) & ","
                sql = sql & Campos(8) & ","
                sql = sql & Campos(9) & ","
                sql = sql & Campos(10) & ","
                sql = sql & Campos(11) & ","
                sql = sql & Campos(12) & ","
                sql = sql & Campos(13)
                sql = sql & ") values ("
                sql = sql & "@ID_VE,"
                ' PATH_FOTO is written as an empty string by both statements.
                sql = sql & "'',"
                sql = sql & "@ID_COLOR,"
                ' The parameter is named @ANIO while the column is AÑO; the name only has to match
                ' the AddWithValue call below.
                sql = sql & "@ANIO,"
                sql = sql & "@CHASIS,"
                sql = sql & "@PATENTE,"
                sql = sql & "@ID_MP,"
                sql = sql & "@COD_PINTURA,"
                sql = sql & "@VARIANTE,"
                sql = sql & "@BARNIZ,"
                sql = sql & "@PINTURA,"
                sql = sql & "@PERSONAL,"
                sql = sql & "@OBSERVACIONES"
                sql = sql & ")"
            Else
                sql = "update [" & NombreTabla & "] SET "
                sql = sql & "[" & Campos(1) & "]=@ID_VE,"
                sql = sql & "[" & Campos(2) & "]=''," 'PATH_FOTO
                sql = sql & "[" & Campos(3) & "]=@ID_COLOR,"
                sql = sql & "[" & Campos(4) & "]=@ANIO,"
                sql = sql & "[" & Campos(5) & "]=@CHASIS,"
                sql = sql & "[" & Campos(6) & "]=@PATENTE,"
                sql = sql & "[" & Campos(7) & "]=@ID_MP,"
                sql = sql & "[" & Campos(8) & "]=@COD_PINTURA,"
                sql = sql & "[" & Campos(9) & "]=@VARIANTE,"
                sql = sql & "[" & Campos(10) & "]=@BARNIZ,"
                sql = sql & "[" & Campos(11) & "]=@PINTURA,"
                sql = sql & "[" & Campos(12) & "]=@PERSONAL,"
                sql = sql & "[" & Campos(13) & "]=@OBSERVACIONES"
            End If

            If Not mbAddNewFlag Then
                sql = sql & " WHERE " & Campos(0) & "=@ID_VEHICULO"
            End If

            dbconn.Open()
            dbcomm = New SqlCommand(sql, dbconn)
            dbcomm.Parameters.AddWithValue("@ID_VE", GridLookUpEditVEHICULOS.EditValue)
            dbcomm.Parameters.AddWithValue("@ID_COLOR", GridLookUpEditCOLORES.EditValue)
            ' CInt throws on an empty or non-numeric year, which goes to the Catch and returns
            ' False.
            dbcomm.Parameters.AddWithValue("@ANIO", CInt(txtAño.Text))
            dbcomm.Parameters.AddWithValue("@CHASIS", txtCHASIS.Text)
            dbcomm.Parameters.AddWithValue("@PATENTE", Campo)
            dbcomm.Parameters.AddWithValue("@ID_MP", GridLookUpEditMP.EditValue)
            ' Free-text fields are trimmed and have single quotes removed before they are stored.
            dbcomm.Parameters.AddWithValue("@COD_PINTURA", Replace((txtCodigoPintura.Text).Trim, "'", ""))
            dbcomm.Parameters.AddWithValue("@VARIANTE", Replace((txtVariante.Text).Trim, "'", ""))
            ' The Barniz and Pintura amounts pass through FORMATO_IMPORTE before being bound.
            dbcomm.Parameters.AddWithValue("@BARNIZ", FORMATO_IMPORTE(txtGrBarniz.Text))
            dbcomm.Parameters.AddWithValue("@PINTURA", FORMATO_IMPORTE(txtGrPintura.Text))
            dbcomm.Parameters.AddWithValue("@PERSONAL", Replace((txtFormulaPersonal.Text).Trim, "'", ""))
            dbcomm.Parameters.AddWithValue("@OBSERVACIONES", Replace((txtObservacionesPintura.Text).Trim, "'", ""))
            If Not mbAddNewFlag Then
                ' @ID_VEHICULO appears only in the UPDATE text, so it is added only in modify
                ' mode.
                dbcomm.Parameters.AddWithValue("@ID_VEHICULO", IdRegistroActual)
            End If
            ' The statement runs through ExecuteReader and the reader is never read; closing the
            ' connection ends it.
            da = dbcomm.ExecuteReader()
            dbconn.Close()
            ' After an insert the new ID is looked up by plate and left in ValorNuevoSimple, where
            ' the form that opened this one can read it, just as ADD_ITEM does with its own
            ' dialogs.
            If mbAddNewFlag Then ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("Select * from [" & NombreTabla & "] where PATENTE=" & "'" & Replace(Campo, "'", "''") & "'", "ID_VEHICULO")

            Return True
        Catch ex As Exception
            ' Any failure, including a failed Open or a bad year, shows the message and returns
            ' False.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' In new mode, leaving the common-plate editor with a plate already in VEHICULOS cancels
    ''' validation and keeps focus in the editor. Any result from DEVOLUCION_PRIMARIA_SQL other than
    ''' "..." counts as a match.
    ''' </summary>
    Private Sub txtPatente_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPatente.Validating
        If mbAddNewFlag Then
            If DEVOLUCION_PRIMARIA_SQL("Select * from [VEHICULOS] where PATENTE=" & "'" & Replace(txtPatente.Text, "'", "''") & "'", "ID_VEHICULO") <> "..." Then
                XtraMessageBox.Show("La patente ingresada ya existe en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both the Mercosur and VIN editors and reads the plate from sender; the
    ''' matching rule is the same as for txtPatente.
    ''' </summary>
    Private Sub txtPatenteMercosur_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPatenteMercosur.Validating, txtVIN.Validating
        If mbAddNewFlag Then
            If DEVOLUCION_PRIMARIA_SQL("Select * from [VEHICULOS] where PATENTE=" & "'" & Replace(CType(sender, TextEdit).Text, "'", "''") & "'", "ID_VEHICULO") <> "..." Then
                XtraMessageBox.Show("La patente ingresada ya existe en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows only the editor for the chosen plate kind, clears text and focuses the editor. Because
    ''' clearing writes to a bound editor, CreateDataTable sets the index before adding the binding.
    ''' </summary>
    Private Sub RadioGroupPatente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupPatente.SelectedIndexChanged
        Select Case RadioGroupPatente.SelectedIndex
            Case 0 'PATENTE
                txtVIN.Visible = False
                txtPatente.Visible = True
                PictureEditPatente.Visible = True
                txtPatente.Text = ""
                txtPatente.Focus()
                txtPatenteMercosur.Visible = False
                PictureEditMercosur.Visible = False
                txtVIN.Visible = False

            Case 1 'MERCOSUR
                PictureEditMercosur.Visible = True
                txtPatenteMercosur.Visible = True
                txtPatenteMercosur.Text = ""
                txtPatenteMercosur.Focus()
                txtPatente.Visible = False
                PictureEditPatente.Visible = False
                txtVIN.Visible = False

            ' The VIN case clears the other two editors and keeps txtVIN's current text.
            Case 2 ' VIN
                txtVIN.Visible = True
                txtPatenteMercosur.Text = ""
                txtPatente.Text = ""
                txtVIN.Focus()
                txtPatente.Visible = False
                PictureEditPatente.Visible = False
                txtPatenteMercosur.Visible = False
                PictureEditMercosur.Visible = False

        End Select

    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim idVehiculos As String

        'Control de seguridad para los botones
        Select Case e.Button.Caption

            ' Buttons are told apart by caption text, so a caption changed in the designer must be
            ' changed here too.
            Case "(F11) Guardar y Cerrar" ' F11
                GUARDAR()
            Case "(F12) Salir" 'F12
                CERRAR()
            Case "Ver Historial" 'Ver_HISTORIAL
                ' IdRegistroActual is saved and restored around the history dialog, and
                ' IdVehiculoViaPre passes the ID to it. Restoring it matters because the UPDATE in
                ' ACTUALIZAR_REGISTRO targets IdRegistroActual.
                idVehiculos = IdRegistroActual
                IdVehiculoViaPre = IdRegistroActual
                HistorialVehiculo.ShowDialog()
                HistorialVehiculo.Dispose()
                IdRegistroActual = idVehiculos ' regreso el ID ya que lo cambie para mostrar el historial.


        End Select
    End Sub
    ''' <summary>
    ''' Closes without saving: FormClosing sees no pending changes and m_cancelar set, so it lets
    ''' the close through.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves without asking: FormClosing sees pending changes with confirmation off, calls
    ''' ACTUALIZAR_REGISTRO, and cancels the close if that returns False.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' The plus button of the paint-brand lookup opens RegistroSimple configured for MARCAS
    ''' PINTURA.
    ''' </summary>
    Private Sub GridLookUpEditMP_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMP.ButtonClick
        Select Case e.Button.Index
            Case 0 'Combo 

            Case 1 'MAS  (+)

                ADD_ITEM("MP")
        End Select

    End Sub
    ''' <summary>
    ''' The keypad plus key here matches the paint-brand lookup's plus button.
    ''' </summary>
    Private Sub GridLookUpEditMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditMP.KeyDown
        Select Case e.KeyCode
            Case Keys.Add
                ADD_ITEM("MP")

        End Select
    End Sub
End Class
