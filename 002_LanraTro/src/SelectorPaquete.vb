' Lets the user pick a stored package and copies its item lines into the presupuesto whose id is
' in USR_VariablesGlobalesProyecto.IdPreRepuestos. Load fills the package lookup, the item grid,
' and the article and action lookups. Each goes through a CreateDataTable* function that builds
' its DataTable once and afterwards only clears and refills it, with CreateRow turning each query
' row into values in column order. Choosing a package sets IdNexoItemLocal and reloads the item
' grid for that package. Closing depends on flags set by CERRAR and GUARDAR; FormClosing reads
' them and, when saving, runs PASAR_PAQUETE_A_PRESUPUESTO, keeping the form open if that returns
' False.
Imports System.Data.SqlClient

Public Class SelectorPaquete


    Sub New()

        InitializeComponent()

        ' Turns on DevExpress skins for form frames, so the title bar and borders follow the
        ' active skin.
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    ''' <summary>
    ''' Turns one query row into the value array for the named local table. DataRowCollection.Add
    ''' places values by position, so each array must follow the order in which the matching
    ''' CreateDataTable* function adds its columns. For example, the PAQ ITEMS case has 13 values
    ''' for the 13 columns of tblItems. An unrecognised table name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case "ARTICULOS"

                Return New Object() {dr.Item("ID_ARTICULO"), dr.Item("ARTICULO"), dr.Item("BAJA_B")}


            Case "ACCIONES"

                Return New Object() {dr.Item("ID_ACCION"), dr.Item("ACCION")}

            Case "PAQ ITEMS"

                Return New Object() {dr.Item("ID_IC"), dr.Item("ID_PAQ"), dr.Item("ID_ARTICULO"), dr.Item("DESCRIPCION"), dr.Item("PUNIT"), dr.Item("CANTIDAD"), dr.Item("PORC_IVA"), dr.Item("IVA"), dr.Item("TOTAL"), dr.Item("ID_PH"), dr.Item("RUBRO"), dr.Item("FUERA_B"), dr.Item("ID_ACCION")}


            Case "PAQUETES"


                Return New Object() {dr.Item("ID_PAQ"), dr.Item("PAQ")}


            Case Else

                Return Nothing

        End Select

    End Function

    Dim clone As DataView
    ''' <summary>
    ''' Package id whose lines CreateDataTableCC_ITEMS loads; Load sets it to 0, and the package
    ''' lookup's EditValueChanged sets it afterwards.
    ''' </summary>
    Dim IdNexoItemLocal As Integer

    ''' <summary>
    ''' Fills tblItems with the lines of package IdNexoItemLocal from [VISTA PAQ ITEMS]. Refrescar
    ''' False defines the columns and may run only once, because adding a column name that already
    ''' exists throws. Refrescar True keeps the columns and clears the rows. The same tblItems
    ''' instance is returned in every case, so the grid can simply be rebound to it. Errors at open,
    ''' fill or copy go to PROCESAR_ERROR, and any rows added so far stay in the table.
    ''' </summary>
    Public Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            tblItems.Columns.Add("ID_IC", Type.GetType("System.Int32"))
            tblItems.Columns.Add("ID_PAQ", Type.GetType("System.Int32"))
            tblItems.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            tblItems.Columns.Add("DESCRIPCION", Type.GetType("System.String"))
            tblItems.Columns.Add("PUNIT", Type.GetType("System.Double"))
            tblItems.Columns.Add("CANTIDAD", Type.GetType("System.Double"))
            tblItems.Columns.Add("PORC_IVA", Type.GetType("System.Double"))
            tblItems.Columns.Add("IVA", Type.GetType("System.Double"))
            tblItems.Columns.Add("TOTAL", Type.GetType("System.Double"))
            tblItems.Columns.Add("ID_PH", Type.GetType("System.Int32"))
            tblItems.Columns.Add("RUBRO", Type.GetType("System.String"))
            tblItems.Columns.Add("FUERA_B", Type.GetType("System.Boolean"))
            tblItems.Columns.Add("ID_ACCION", Type.GetType("System.Int32"))


        Else

            tblItems.Rows.Clear()

        End If

        ' The id is an Integer field and is concatenated as digits, so for package 12 the filter
        ' reads where ID_PAQ=12.
        Dim strSQLq As Object = "Select ID_IC,ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA, IVA,TOTAL,ID_PH,RUBRO,FUERA_B,ID_ACCION from [VISTA PAQ ITEMS] where ID_PAQ=" & IdNexoItemLocal

        Dim cnSQL As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlCmd As New SqlDataAdapter(strSQLq, cnSQL)
        Dim ds As New DataSet("consulta")

        Try
            Try
                ' An open failure is reported. The table then comes back with no new rows, which
                ' is empty after a refresh.
                cnSQL.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
            End Try

            If cnSQL.State = ConnectionState.Open Then
                Try

                    sqlCmd.Fill(ds, "consulta")

                    ' The connection is closed as soon as the DataSet holds the rows, and the copy
                    ' below works on the DataSet alone.
                    cnSQL.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1

                        tblItems.Rows.Add(CreateRow("PAQ ITEMS", ds.Tables("consulta").Rows(i)))

                    Next

                    ' Marks ID_IC unique after the copy; if the loaded rows repeat an ID_IC, this
                    ' line throws and the inner Catch reports it.
                    tblItems.Columns.Item("ID_IC").Unique = True

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnSQL.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblItems

    End Function


    ''' <summary>
    ''' F12 closes without saving and F11 saves and closes, the same actions as the two BOTONERA
    ''' captions.
    ''' </summary>
    Private Sub SelectorPaquete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()

        End Select

    End Sub


    ''' <summary>
    ''' Prepares the form in add or consultation mode. The package lookup is filled before the item
    ''' grid has a DataSource, so any EditValueChanged raised during that fill stops at its
    ''' null-DataSource check.
    ''' </summary>
    Private Sub SelectorPaquete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'MODOS DE OPERACION

        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then mbAddNewFlag = True


        'CREAR TABLAS PARA COMBOBOXS
        CreateDataTablePAQUETES(False)

        'TABLA DE ITEMS A PROCESAR PARA ESCRITURA
        If mbAddNewFlag = True Then

            ' Both modes start with package id 0, so the grid first shows whatever lines the view
            ' holds for ID_PAQ=0 until a package is chosen.
            IdNexoItemLocal = 0

        Else

            IdNexoItemLocal = 0

        End If

        'CARGAR EL CONTROL DE LA GRILLA DE ITEMS
        AddHandler RepositoryItemCheckEditFUERA.CheckStateChanged, AddressOf ControlColor

        ' The only Refrescar False call for tblItems; every later reload passes True.
        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)

        ' The primary key goes on ID_IC after the first load, on the column that load already
        ' marked unique.
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns.Item("ID_IC")}

        'CARGAR COMBO DE ARTICULOS
        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(False)

        'CARGAR COMBO DE ACCIONES
        CreateDataTableACCIONES(False)

        RepositoryItemGridLookUpEditACCIONES.ImmediatePopup = True

        'DEJAR EL COMBOBOX ABIERTO?
        If USR_SQL.PARAMETRO_SISTEMA("CODBARRAS") = "S" Then

            ' With the system parameter CODBARRAS set to S, the article lookup does not pop up as
            ' soon as typing starts; any other value makes it pop up at once.
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False

        Else

            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True

        End If

        'INICIALIZAR EL REGISTRO
        If mbAddNewFlag = True Then

            USR_VariablesGlobalesProyecto.EnNegro = False

            'PONER EL FORM EN MODO NUEVO
            Me.Text = Me.Text & " - NUEVO"

            ' Takes the next package number through MASCARA_CEROS with 8, then keeps adding 1 and
            ' masking again while CONTROL_NUM returns False for PAQ; the loop ends at the first
            ' number it accepts.
            Dim vl As String = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_PAQ, 8)

            While Sis_ControlNum.CONTROL_NUM("PAQ", vl) = False
                vl = USR_SQL.MASCARA_CEROS(CType(vl, Integer) + 1, 8)
            End While

            ' In add mode the grid opens on a new-item row.
            GridViewITEMS.AddNewRow()

            BOTONERA.Properties.Buttons(0).Visible = True   'GUARDAR Y SELECCIONAR PAQUETE
            BOTONERA.Properties.Buttons(1).Visible = True   'SALIR

        Else

            'PONER EL FORM EN MODO CONSULTA
            Me.Text = Me.Text & " - CONSULTA"

            ' BOTONERA_ButtonClick dispatches on caption text, so this rename is what makes button
            ' 0 run GUARDAR in consultation mode.
            BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir"
            GridControlITEMS.Enabled = True
            GridControlITEMS.Select()


        End If

    End Sub

    ''' <summary>
    ''' Each table lives as long as the form. Bound controls keep the same instance across
    ''' refreshes, because only the rows are cleared and refilled.
    ''' </summary>
    Dim tblPaquetes As New DataTable("PAQUETES")
    Dim tblItems As New DataTable("CP ITEMS")
    Dim tblArticulos As New DataTable("ARTICULOS")
    Dim tblAcciones As New DataTable("ACCIONES")
    ''' <summary>
    ''' True when the form opened in add mode, copied from ModoAddSimple at load.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As New Boolean

    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Private ActualizarImportes As Boolean = True


    Dim Iva, TotalItem As Double, CaptionBotonera As String
    Dim PrecioUnitario, Cantidad As Double

    ''' <summary>
    ''' Close flags read by FormClosing: m_confirmar asks before saving, m_cambios selects the save
    ''' branch, and m_guardar runs the copy into the presupuesto. CERRAR and GUARDAR set all of them
    ''' together with m_cancelar.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False


    ''' <summary>
    ''' Fills tblArticulos from [VISTA COMBOBOX ARTICULOS] in name order. Only the first call also
    ''' sets up the article lookup: a hidden ID_ARTICULO value column, the ARTICULO name column
    ''' captioned Items, and placeholder text.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            tblArticulos.Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            tblArticulos.Columns.Add("ARTICULO", Type.GetType("System.String"))
            tblArticulos.Columns.Add("BAJA_B", Type.GetType("System.Boolean"))

        Else

            tblArticulos.Rows.Clear()

        End If

        Dim strSQLq As String = "Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO"

        Dim cnSQL As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlCmd As New SqlDataAdapter(strSQLq, cnSQL)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cnSQL.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            If cnSQL.State = ConnectionState.Open Then
                Try

                    sqlCmd.Fill(ds, "consulta")

                    cnSQL.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1

                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", ds.Tables("consulta").Rows(i)))

                    Next

                    ' Lookup columns and bindings are set up only on the first load, so a refresh
                    ' changes only the rows.
                    If Not Refrescar Then

                        With RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                            .VisibleIndex = 0
                            .Visible = False
                        End With

                        With RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                            .VisibleIndex = 1
                            .Caption = "Items"
                        End With

                        With RepositoryItemGridLookUpEditARTICULOS
                            .DataSource = tblArticulos
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "ARTICULO"
                            .View.BestFitColumns()
                        End With

                    End If


                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnSQL.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblArticulos

    End Function

    ''' <summary>
    ''' Follows the same steps as the article loader, for [ACCIONES] ordered by ACCION. It feeds the
    ''' action lookup used in the item grid, whose name column is also captioned Items.
    ''' </summary>
    Public Function CreateDataTableACCIONES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            tblAcciones.Columns.Add("ID_ACCION", Type.GetType("System.String"))
            tblAcciones.Columns.Add("ACCION", Type.GetType("System.String"))

        Else

            tblAcciones.Rows.Clear()

        End If

        Dim strSQLq As String = "Select * from [ACCIONES] ORDER BY ACCION"

        Dim cnSQL As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlCmd As New SqlDataAdapter(strSQLq, cnSQL)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cnSQL.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
            End Try

            If cnSQL.State = ConnectionState.Open Then
                Try

                    sqlCmd.Fill(ds, "consulta")

                    cnSQL.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1

                        tblAcciones.Rows.Add(CreateRow("ACCIONES", ds.Tables("consulta").Rows(i)))


                    Next

                    If Not Refrescar Then

                        With RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ID_ACCION")
                            .VisibleIndex = 0
                            .Visible = False
                        End With

                        With RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ACCION")
                            .VisibleIndex = 1
                            .Caption = "Items"
                        End With

                        With RepositoryItemGridLookUpEditACCIONES
                            .DataSource = tblAcciones
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ACCION"
                            .DisplayMember = "ACCION"
                            .View.BestFitColumns()
                        End With

                    End If

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnSQL.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblAcciones


    End Function


    'METODOS DE CONTROL
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Closes without saving. The pending row edit is dropped, m_cambios False sends FormClosing to
    ''' the no-changes branch, and m_cancelar True lets the close go through.
    ''' </summary>
    Private Sub CERRAR()

        GridViewITEMS.CancelUpdateCurrentRow()

        m_cancelar = True
        m_cambios = False
        m_confirmar = False
        m_guardar = False

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes with saving. m_cambios and m_guardar True with m_confirmar False make FormClosing
    ''' skip the question and run PASAR_PAQUETE_A_PRESUPUESTO. If that returns False, the close is
    ''' cancelled and the form stays open with these flags unchanged.
    ''' </summary>
    Private Sub GUARDAR()

        m_cancelar = True
        m_cambios = True
        m_confirmar = False
        m_guardar = True

        Me.Close()

    End Sub


    ''' <summary>
    ''' Handles the FUERA check editor's state change. PostEditor writes the check value into the
    ''' row at once, so RowCellStyle repaints the row with the new FUERA_B instead of waiting for
    ''' the editor to close. Negative handles, such as the new-item row, are skipped.
    ''' </summary>
    Private Sub ControlColor(ByVal sender As Object, ByVal e As EventArgs)

        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub


        GridViewITEMS.PostEditor()



    End Sub


    ''' <summary>
    ''' Loads [PAQ] in PAQ order into tblPaquetes. On the first call it also binds
    ''' GridLookUpEditPAQUETES with ID_PAQ as a hidden value and PAQ shown under the caption
    ''' Paquete. ADD_ITEM calls it with True after a package is created.
    ''' </summary>
    Public Function CreateDataTablePAQUETES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then

            tblPaquetes.Columns.Add("ID_PAQ", Type.GetType("System.String"))
            tblPaquetes.Columns.Add("PAQ", Type.GetType("System.String"))

        Else

            tblPaquetes.Rows.Clear()

        End If


        Dim strSQLq As String = "Select ID_PAQ,PAQ from [PAQ] ORDER BY PAQ"

        Dim cnSQL As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlCmd As New SqlDataAdapter(strSQLq, cnSQL)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cnSQL.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePAQUETES", Err.Number, ex.Message, True, False)
            End Try

            If cnSQL.State = ConnectionState.Open Then
                Try

                    sqlCmd.Fill(ds, "consulta")

                    cnSQL.Close()

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1

                        tblPaquetes.Rows.Add(CreateRow("PAQUETES", ds.Tables("consulta").Rows(i)))

                    Next

                    If Not Refrescar Then

                        With GridLookUpEditPAQUETES.Properties.View.Columns.AddField("ID_PAQ")
                            .VisibleIndex = 0
                            .Visible = False
                        End With

                        With GridLookUpEditPAQUETES.Properties.View.Columns.AddField("PAQ")
                            .VisibleIndex = 1
                            .Caption = "Paquete"
                        End With

                        With GridLookUpEditPAQUETES.Properties

                            .DataSource = tblPaquetes
                            ' The placeholder begins with [, which the EditValue checks in this
                            ' form treat as no package selected.
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_PAQ"
                            .DisplayMember = "PAQ"
                            .View.BestFitColumns()

                        End With

                    End If

                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePAQUETES", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnSQL.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTablePAQUETES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblPaquetes

    End Function

    ''' <summary>
    ''' Dispatch is by exact caption text; a button whose caption matches neither string does
    ''' nothing.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Select Case e.Button.Caption
            Case "(F11) Guardar y Salir"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()


        End Select

    End Sub

    ''' <summary>
    ''' Button 0 does nothing, button 1 adds a package, and button 2 opens AbmPaquetes on the
    ''' selected package in edit mode. Afterwards the item grid is reloaded for IdNexoItemLocal,
    ''' which still holds the selected package.
    ''' </summary>
    Private Sub GridLookUpEditPAQUETES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPAQUETES.ButtonClick

        Select Case e.Button.Index

            Case 0

            Case 1 'ADD PLUS

                ADD_ITEM("PAQUETES")

            Case 2 'BUTON GLYPH

                ' No value, or one starting with [ (the placeholder text), means no package is selected.
                If IsNothing(GridLookUpEditPAQUETES.EditValue) OrElse GridLookUpEditPAQUETES.EditValue.ToString.StartsWith("[") Then

                    Exit Sub

                End If

                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                USR_VariablesGlobalesProyecto.IdRegistroActual = GridLookUpEditPAQUETES.EditValue

                ' ShowDialog blocks until the editor closes; Dispose then ends the default
                ' instance, so the next use of AbmPaquetes gets a new form.
                AbmPaquetes.ShowDialog()
                AbmPaquetes.Dispose()

                GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(True)

        End Select

    End Sub


    ''' <summary>
    ''' Loads the lines of the chosen package. It exits while the item grid has no DataSource yet,
    ''' which is during load, and when the value is empty or the placeholder.
    ''' </summary>
    Private Sub GridLookUpEditPAQUETES_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditPAQUETES.EditValueChanged


        'SI ESTA CARGANDO
        If IsNothing(GridControlITEMS.DataSource) Then Exit Sub

        'SI NO ESTA SELECCIONADO EL NUEVO
        If IsNothing(GridLookUpEditPAQUETES.EditValue) OrElse GridLookUpEditPAQUETES.EditValue.ToString.StartsWith("[") Then Exit Sub

        ' EditValue holds the ID_PAQ value member, a String in tblPaquetes, and is converted on
        ' assignment, for example "12" becomes 12.
        IdNexoItemLocal = GridLookUpEditPAQUETES.EditValue

        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(True)

    End Sub

    ''' <summary>
    ''' Paints rows whose FUERA_B is true in white on blue. Negative handles are skipped, and a cell
    ''' whose value prints as empty, such as DBNull, is left unstyled before the Boolean conversion
    ''' runs.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        If e.RowHandle < 0 Then Exit Sub

        If view.GetRowCellValue(e.RowHandle, "FUERA_B").ToString = "" Then Exit Sub

        If CType(view.GetRowCellValue(e.RowHandle, "FUERA_B"), Boolean) = True Then

            e.Appearance.BackColor = Color.DodgerBlue
            e.Appearance.ForeColor = Color.White

        End If


    End Sub

    Private Sub GridLookUpEditPAQUETES_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPAQUETES.KeyDown
        ' Key code 107 is Keys.Add, the numeric keypad plus, giving the same action as the
        ' lookup's plus button.
        If e.KeyCode = 107 Then
            ADD_ITEM("PAQUETES")
        End If
    End Sub

    ''' <summary>
    ''' Runs the add dialog for a combo's table; only PAQUETES is handled. It requires the TBL_ADD
    ''' permission and shows AbmPaquetes with ModoAddSimple True. If the dialog leaves a value in
    ''' ValorNuevoSimple, the packages are reloaded and that value is selected, and EditValueChanged
    ''' then loads the new package's lines.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ' Cleared first, so any value found after the dialog was set by that dialog.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True

        Select Case UCase(TablaCombo)


            Case "PAQUETES"
                '-----------------------------------------------------------------------------
                'AUTORIZACION

                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.ModoAddSimple = True

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                AbmPaquetes.ShowDialog()
                AbmPaquetes.Dispose()
                ' Add mode is switched off right after the dialog, so the edit button's next
                ' opening of AbmPaquetes runs in edit mode.
                USR_VariablesGlobalesProyecto.ModoAddSimple = False

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                ' The list is refilled before EditValue is set, so the new id exists in the
                ' lookup's data source.
                CreateDataTablePAQUETES(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then GridLookUpEditPAQUETES.EditValue = USR_VariablesGlobalesProyecto.ValorNuevoSimple
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

        End Select

    End Sub

    ''' <summary>
    ''' Acts only on user-initiated closes. With m_cambios True, it either asks Yes/No/Cancel
    ''' (m_confirmar True) or uses m_guardar as GUARDAR set it, then runs the copy and cancels the
    ''' close if that fails. With m_cambios False, only a close marked by m_cancelar goes through.
    ''' The window's own close box therefore keeps the form open until F11, F12 or a BOTONERA button
    ''' is used.
    ''' </summary>
    Private Sub SelectorPaquete_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios = True Then 'SI HUBO CAMBIOS

                If m_confirmar = True Then 'PREGUNTAR SI DESEA GUARDAR LOS CAMBIOS

                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True

                        Case Windows.Forms.DialogResult.No
                            m_guardar = False

                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True

                    End Select

                Else

                    If e.CloseReason <> CloseReason.UserClosing Then
                        m_guardar = True
                    End If

                End If

                If m_guardar = True Then
                    If PASAR_PAQUETE_A_PRESUPUESTO() = False Then e.Cancel = True 'SI FALLO LA OPERACION, NO SALIR DEL FORM
                End If

            Else

                If Not m_cancelar Then
                    e.Cancel = True
                End If

            End If


        End If

    End Sub


    ''' <summary>
    ''' The copy runs from the first row to RowCount - 2; RowCount also counts the new-item row at
    ''' the bottom, so every data row is copied. An empty grid runs no pass and returns True.
    ''' </summary>
    Private Function PASAR_PAQUETE_A_PRESUPUESTO() As Boolean

        Try

            Dim sSQL As String
            Dim vFUERA_B As Integer
            Dim sBorrar As String

            m_guardar = True

            'CARGAR LA ACCION EN EL PRESUPUESTO

            For i As Integer = 0 To GridViewITEMS.RowCount - 2

                ' Reset for each row, so a delete built for one row never runs for another. Only a
                ' count of exactly 1 for the same article in this presupuesto asks about
                ' replacement; a count of 0, or of 2 or more, goes straight to the insert.
                sBorrar = ""

                'ELIMINAR EL ITEM DEL PRESUPUESTO SI YA EXISTE

                If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] WHERE ID_PRE=" & USR_VariablesGlobalesProyecto.IdPreRepuestos & " AND ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = 1 Then

                    ' Yes inserts the package line and then deletes the quote line, so a failed insert
                    ' loses nothing. No or Cancel skip only this row, and the loop continues with the
                    ' next one.
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El item " & GridViewITEMS.GetRowCellValue(i, "DESCRIPCION") & " ya existe en el presupuesto en cuestión, ¿Desea eliminar el item del presupuesto y reemplazarlo por el del paquete?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' The ID_IC of the existing line is looked up with parameters @p0 and @p1
                        ' for the presupuesto and the article. The delete built from it runs only
                        ' after the insert below succeeds.
                        sBorrar = "Delete from [PRE ITEMS] where ID_IC=" & USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("Select ID_IC from [PRE ITEMS] WHERE ID_PRE=@p0 AND ID_ARTICULO=@p1", USR_VariablesGlobalesProyecto.IdPreRepuestos, GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"))

                    Else
                        Continue For
                    End If

                End If


                ' The flag is stored as 1 or 0. A cell text of True or Verdadero gives 1; anything
                ' else, including False and an empty cell, gives 0.
                If GridViewITEMS.GetRowCellValue(i, "FUERA_B").ToString = "True" Or GridViewITEMS.GetRowCellValue(i, "FUERA_B").ToString = "Verdadero" Then
                    vFUERA_B = 1
                Else
                    vFUERA_B = 0
                End If

                ' The insert is built as text. DESCRIPCION has each quote doubled, so O'Ring
                ' becomes 'O''Ring'. The five amounts pass through FORMATO_IMPORTE, and the ids
                ' and vFUERA_B are appended as they print. The target presupuesto is
                ' IdPreRepuestos.
                sSQL = "insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & USR_VariablesGlobalesProyecto.IdPreRepuestos & "," & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO") & ",'" & Convert.ToString(GridViewITEMS.GetRowCellValue(i, "DESCRIPCION")).Replace("'", "''") & "'," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CType(GridViewITEMS.GetRowCellValue(i, "PUNIT"), String)) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CType(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"), String)) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CType(GridViewITEMS.GetRowCellValue(i, "PORC_IVA"), String)) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CType(GridViewITEMS.GetRowCellValue(i, "IVA"), String)) & "," & SIS_FuncionesGenerales.FORMATO_IMPORTE(CType(GridViewITEMS.GetRowCellValue(i, "TOTAL"), String)) & "," & GridViewITEMS.GetRowCellValue(i, "ID_PH") & "," & vFUERA_B & "," & GridViewITEMS.GetRowCellValue(i, "ID_ACCION") & ")"

                ' The insert runs before the optional delete. A failure returns False at once;
                ' rows handled earlier in the loop stay written, and FormClosing keeps the form
                ' open.
                If Not USR_SQL.EJECUTAR_SQL(sSQL) Then Return False
                If sBorrar <> "" AndAlso Not USR_SQL.EJECUTAR_SQL(sBorrar) Then Return False


            Next


            ' A failed delete or insert, already reported by EJECUTAR_SQL, or an exception returns
            ' False.
            Return True

        Catch ex As Exception
            ' Any exception is shown to the user here and reported to FormClosing as a failure.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

End Class
