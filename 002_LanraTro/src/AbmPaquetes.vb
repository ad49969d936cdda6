' Edits one package: a header row in [PAQ] (name, VIGENTE_B, NRO) plus its item rows in [PAQ
' ITEMS], shown in GridControlITEMS through tblItems. Load fixes IdNexoItemLocal before any query
' runs: in add mode it is the id of a placeholder [PAQ] row inserted by GENERAR_ID_ACTUAL,
' otherwise it is IdRegistroActual. Item rows reach the database one at a time as the grid
' validates or deletes them, while the header is written only by ACTUALIZAR_REGISTRO while the
' form closes. GUARDAR and CERRAR (buttons, F11, F12) set the m_ flags and call Close, and
' FormClosing reads those flags to save, refuse, or delete an abandoned new package. The grid
' editor events keep PUNIT, IVA and TOTAL of the focused row in step, using mItemVenta as filled
' by DEVOLUCION_DETALLE_ITEM_COMPROBANTES.
Imports System.Data
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Threading.Thread
Imports DevExpress.XtraEditors.Repository

Public Class AbmPaquetes

    ''' <summary>
    ''' When True and m_cambios is True, FormClosing asks the user whether to save; CERRAR and
    ''' GUARDAR set it False so the close goes ahead without asking.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Picks the FormClosing branch: True leads to the save path. In this class only GUARDAR sets
    ''' it True.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Outcome of the save decision; ACTUALIZAR_REGISTRO resets it to False when a validation check
    ''' fails.
    ''' </summary>
    Private m_guardar As Boolean = False

    Dim clone As DataView

    'Acá depende del tipo de ID, sino se cambia
    Dim IdNexoItemLocal As Integer

    ''' <summary>
    ''' Set True by CERRAR and GUARDAR. While it is False, a user close with no pending changes is
    ''' cancelled, so the form closes through those two methods and not through its own close box.
    ''' </summary>
    Private m_cancelar As Boolean

    ''' <summary>
    ''' Holds the single [PAQ] header row; txtPaquete is bound to its PAQ column in edit mode.
    ''' </summary>
    Private tbl As New DataTable("PAQ")
    ''' <summary>
    ''' CreateRow picks its layout from the key passed by the caller ("PAQ ITEMS"), not from this
    ''' table's name, so the two names need not match.
    ''' </summary>
    Private tblItems As New DataTable("CP ITEMS")
    Private tblArticulos As New DataTable("ARTICULOS")
    Private tblAcciones As New DataTable("ACCIONES")
    ''' <summary>
    ''' True for a new package; ModoAddSimple sets it in Load. It decides which id is used, which
    ''' SQL is built and whether the placeholder rows are deleted on close.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' Position matters: CreateRow and CreateDataTable address these by index 0 to 3, and
    ''' CreateDataTable gives them the types Int32, String, Boolean, Int32 in that order.
    ''' </summary>
    Private Campos() As String = {"ID_PAQ", "PAQ", "VIGENTE_B", "NRO"}
    Private FG As New FuncionesGenerales
    Private ActualizarImportes As Boolean = True
    Private Iva As Double
    ''' <summary>
    ''' Scratch values shared between GridViewITEMS_ValidatingEditor and GridViewITEMS_HiddenEditor
    ''' for the focused row.
    ''' </summary>
    Private TotalItem As Double
    ''' <summary>
    ''' Caption of the last BOTONERA button clicked.
    ''' </summary>
    Private CaptionBotonera As String
    Private PrecioUnitario As Double
    Private Cantidad As Double

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub AbmPaquetes_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing
    End Sub

    ''' <summary>
    ''' Copies the fields of a query row into an object array whose order matches the columns of the
    ''' target table, so the array can go straight to Rows.Add. Tabla is a layout key; an unknown
    ''' key returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        If (Tabla = "PAQ") Then
            Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3))}
        ElseIf (Tabla = "ARTICULOS") Then
            Return New Object() {dr("ID_ARTICULO"), dr("ARTICULO"), dr("BAJA_B")}
        ElseIf (Tabla = "ACCIONES") Then
            Return New Object() {dr("ID_ACCION"), dr("ACCION")}

        ElseIf (Tabla = "PAQ ITEMS") Then
            ' These 13 values are in the same order as the 13 columns added in
            ' CreateDataTableCC_ITEMS; adding a column to one means adding it to the other at the
            ' same position.
            Return New Object() {dr("ID_IC"), dr("ID_PAQ"), dr("ID_ARTICULO"), dr("DESCRIPCION"), dr("PUNIT"), dr("CANTIDAD"), dr("PORC_IVA"), dr("IVA"), dr("TOTAL"), dr("ID_PH"), dr("RUBRO"), dr("FUERA_B"), dr("ID_ACCION")}

        Else : Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Fills tblItems with the items of package IdNexoItemLocal. Refrescar False adds the columns,
    ''' so it must be the first call; later calls pass True, which clears the rows and keeps the
    ''' columns. Open or fill errors go to PROCESAR_ERROR, and the table comes back empty or as it
    ''' was.
    ''' </summary>
    Public Function CreateDataTableCC_ITEMS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblItems.Columns.Add("ID_IC", GetType(Integer))
            tblItems.Columns.Add("ID_PAQ", GetType(Integer))
            tblItems.Columns.Add("ID_ARTICULO", GetType(Integer))
            tblItems.Columns.Add("DESCRIPCION", GetType(String))
            tblItems.Columns.Add("PUNIT", GetType(Double))
            tblItems.Columns.Add("CANTIDAD", GetType(Double))
            tblItems.Columns.Add("PORC_IVA", GetType(Double))
            tblItems.Columns.Add("IVA", GetType(Double))
            tblItems.Columns.Add("TOTAL", GetType(Double))
            tblItems.Columns.Add("ID_PH", GetType(Integer))
            tblItems.Columns.Add("RUBRO", GetType(String))
            tblItems.Columns.Add("FUERA_B", GetType(Boolean))
            tblItems.Columns.Add("ID_ACCION", GetType(Integer))
        Else
            tblItems.Rows.Clear()
        End If

        Dim dr As DataRow
        ' The id is an Integer field, so the filter is a plain number, e.g. "where ID_PAQ=57".
        Dim sql As Object = "Select ID_IC,ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA, " & _
                            "IVA,TOTAL,ID_PH,RUBRO,FUERA_B,ID_ACCION from [VISTA PAQ ITEMS] where ID_PAQ=" & IdNexoItemLocal

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                ' An open failure is reported, so the caller gets back an empty or unchanged
                ' table.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed above, the fill is skipped and the cleared or new table is returned.
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()
                    ' Rows are copied one by one from the fill DataSet into tblItems, so the
                    ' grid's bound table keeps its identity.
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        dr = ds.Tables("consulta").Rows(i)
                        tblItems.Rows.Add(CreateRow("PAQ ITEMS", dr))
                    Next
                    'Crear clave principal
                    tblItems.Columns("ID_IC").Unique = True
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, ex.Message, True, False)
                End Try
            End If

            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableCC_ITEMS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' The same tblItems instance is returned each time. A refresh with True therefore updates
        ' the grid without rebinding, as the quick-load buttons rely on.
        Return tblItems

    End Function


    ''' <summary>
    ''' Decides whether the form may close and, on the way out, saves the header or removes an
    ''' unfinished new package. All decisions read the m_ flags left by GUARDAR or CERRAR.
    ''' </summary>
    Private Sub AbmPaquetes_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' While BOTONERA is disabled, every close request is refused, whatever its reason.
        If BOTONERA.Enabled = False Then
            e.Cancel = True
            Exit Sub
        End If

        If e.CloseReason = CloseReason.UserClosing Then

            ' The save path: reached through GUARDAR, or through any other code that sets
            ' m_cambios.
            If m_cambios = True Then
                If (m_confirmar = True) Then
                    Dim resp As DialogResult
                    resp = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Information)
                    ' The prompt offers Yes, No and Cancel only, so the Abort, Ignore and Retry
                    ' cases do nothing.
                    Select Case resp
                        Case System.Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case System.Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case System.Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case System.Windows.Forms.DialogResult.Abort
                        Case System.Windows.Forms.DialogResult.Ignore
                        Case System.Windows.Forms.DialogResult.Retry
                    End Select
                Else
                    ' With m_confirmar False (set by GUARDAR), the header is saved without a
                    ' prompt.
                    m_guardar = True
                End If

                If m_guardar Then
                    ' A failed validation or update keeps the form open, so the user can correct
                    ' the header.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' No pending changes: the close goes ahead only if CERRAR or GUARDAR set
                ' m_cancelar first.
                If m_cancelar = False Then
                    e.Cancel = True
                End If

                ' Leaving a new package without saving removes its placeholder header and then its
                ' item rows. For example, after CERRAR in add mode, the [PAQ] row with id
                ' IdNexoItemLocal and its [PAQ ITEMS] rows are deleted. If the first delete
                ' returns False, the second is skipped.
                If mbAddNewFlag AndAlso Not e.Cancel Then
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [PAQ] where [ID_PAQ]=" & IdNexoItemLocal) = False Then
                        Exit Sub
                    End If

                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [PAQ ITEMS] where [ID_PAQ]=" & IdNexoItemLocal) = False Then
                        Exit Sub
                    End If

                End If
            End If
        Else
            ' Closes not started by the user get no prompt; a new package is removed the same way
            ' as above.
            If mbAddNewFlag Then
                If ELIMINAR_REGISTRO_GENERAL("DELETE from [PAQ] where [ID_PAQ]=" & IdNexoItemLocal) = False Then
                    Exit Sub
                End If

                If ELIMINAR_REGISTRO_GENERAL("DELETE from [PAQ ITEMS] where [ID_PAQ]=" & IdNexoItemLocal) = False Then
                    Exit Sub
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' F12 leaves without saving and F11 saves and leaves, through the same routines as the
    ''' BOTONERA buttons.
    ''' </summary>
    Private Sub AbmPaquetes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    ''' <summary>
    ''' Sets IdNexoItemLocal first, because CreateDataTable and CreateDataTableCC_ITEMS query with
    ''' it. The lookups are then loaded, and the form is set up either for a new package or for
    ''' viewing an existing one.
    ''' </summary>
    Private Sub AbmPaquetes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'MODO ADD SIMPLE
        If ModoAddSimple = True Then
            ' ModoAddSimple is the only way mbAddNewFlag becomes True in this class.
            mbAddNewFlag = True
        End If

        If mbAddNewFlag Then
            IdNexoItemLocal = 0
        Else
            IdNexoItemLocal = CType(IdRegistroActual, Integer)
        End If

        ' Lets a FUERA_B check box change reach the row at once; see ControlColor.
        AddHandler RepositoryItemCheckEditFUERA.CheckStateChanged, AddressOf ControlColor
        CreateDataTable()
        GridControlITEMS.DataSource = CreateDataTableCC_ITEMS(False)
        ' The primary key is set after the first load; the refresh calls that follow keep it.
        tblItems.PrimaryKey = New DataColumn() {tblItems.Columns("ID_IC")}

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(False)
        ' Also binds RepositoryItemGridLookUpEditACCIONES to tblAcciones itself on this first
        ' call.
        CreateDataTableACCIONES(False)
        RepositoryItemGridLookUpEditACCIONES.ImmediatePopup = True

        ' When the CODBARRAS parameter is "S", the article lookup does not open its popup as soon
        ' as typing starts.
        If PARAMETRO_SISTEMA("CODBARRAS") = "S" Then
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = False
        Else
            RepositoryItemGridLookUpEditARTICULOS.ImmediatePopup = True
        End If

        If mbAddNewFlag Then

            EnNegro = False

            ' In add mode the id is still 0 at this point, so item rows stored under ID_PAQ 0 are
            ' cleared from the database and from the table before the new package gets its own id.
            EJECUTAR_SQL("Delete from [PAQ ITEMS] WHERE ID_PAQ=0")
            tblItems.Rows.Clear()
            Dim CONTROL_CLAVE As String

            Me.Text = Me.Text & " - " & "NUEVO"
            ' Starting number from DEVOLUCION_PROXIMO_PAQ, padded to 8 digits, e.g. 41 becomes
            ' "00000041".
            CONTROL_CLAVE = MASCARA_CEROS(DEVOLUCION_PROXIMO_PAQ, 8)

            ' Tries numbers upward until CONTROL_NUM returns True for the candidate, e.g.
            ' "00000041" then "00000042".
            Do
                If CONTROL_NUM("PAQ", CONTROL_CLAVE) = True Then
                    Exit Do
                Else : CONTROL_CLAVE = MASCARA_CEROS(CInt(CONTROL_CLAVE) + 1, 8)
                End If
            Loop

            txtCONTROL.Text = CONTROL_CLAVE
            ' Must follow the txtCONTROL assignment, because GENERAR_ID_ACTUAL writes that text
            ' into the placeholder row.
            IdNexoItemLocal = GENERAR_ID_ACTUAL()

            ' Opens an empty item row at once; InitNewRow fills in its default ID_ACCION.
            GridViewITEMS.AddNewRow()

            BOTONERA.Properties.Buttons(0).Visible = True
            BOTONERA.Properties.Buttons(1).Visible = True

            txtPaquete.Focus()
        Else
            ' Existing package: button 0 gets the exact caption BOTONERA_ButtonClick matches for
            ' saving, and button 1 is hidden.
            Me.Text = Me.Text & " - " & "CONSULTA"
            BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir"
            BOTONERA.Properties.Buttons(1).Visible = False
            GridControlITEMS.Enabled = True
            GridControlITEMS.Select()

        End If

    End Sub

    ''' <summary>
    ''' Inserts a placeholder [PAQ] row whose NRO is "-" followed by the control number, e.g.
    ''' "-00000042", then reads back the newest ID_PAQ with that NRO. ACTUALIZAR_REGISTRO later
    ''' overwrites NRO with the number itself. There is no Try here, so a connection failure
    ''' surfaces in Load.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim cm As New SqlCommand()
        Dim dr As SqlDataReader


        Dim sql As String = "insert into [PAQ] (NRO) values ('-" & txtCONTROL.Text & "')"

        cn.Open()
        cm = New SqlCommand(sql, cn)
        dr = cm.ExecuteReader()
        cn.Close()

        Return DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_PAQ,NRO from [PAQ] where NRO='-" & txtCONTROL.Text & "' order by ID_PAQ DESC", "ID_PAQ")

    End Function

    ''' <summary>
    ''' Loads the header row into tbl and shows its values. The column adds sit in a Try, so on a
    ''' repeat call the first duplicate add throws, the rest are skipped and the existing columns
    ''' remain.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim sql As String

        Dim cn As SqlConnection
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        Dim i As Integer = 0

        Try
            tbl.Columns.Add(Campos(i), GetType(System.Int32)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.String)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Boolean)) : i += 1
            tbl.Columns.Add(Campos(i), GetType(System.Int32))
        Catch
            Err.Clear()
        End Try

        ' In add mode the query uses id 0, because IdNexoItemLocal has not yet been replaced by
        ' the placeholder's id when Load calls this.
        If mbAddNewFlag Then
            sql = "Select * from [PAQ] where " & Campos(0) & "=" & 0
        Else
            sql = "Select * from [PAQ] where " & Campos(0) & "=" & IdRegistroActual
        End If

        cn = New SqlConnection(CadenaConexionSQLWindows)
        da = New SqlDataAdapter(sql, cn)
        ds = New DataSet("consulta")

        Try

            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then

                Try
                    da.Fill(ds, "consulta")
                    cn.Close()
                    Dim dr As DataRow
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        dr = ds.Tables("consulta").Rows(i)
                        tbl.Rows.Add(CreateRow("PAQ", dr))
                    Next

                    ' A new package starts as VIGENTE, and its name box is left unbound.
                    If mbAddNewFlag Then
                        CheckEditVIGENTE.CheckState = CheckState.Checked
                    Else
                        Me.txtPaquete.DataBindings.Add("EditValue", tbl, Campos(1))

                        ' Reads row 0 directly; if the id matched no row, the exception goes to
                        ' the inner Catch and PROCESAR_ERROR.
                        If CType(tbl.Rows(0).Item("VIGENTE_B"), Boolean) Then
                            CheckEditVIGENTE.CheckState = CheckState.Checked
                        Else
                            CheckEditVIGENTE.CheckState = CheckState.Unchecked
                        End If


                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            cn.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl
    End Function

    ''' <summary>
    ''' Loads the article list for the ID_ARTICULO lookup. Refrescar False adds the columns and
    ''' configures the lookup's columns and display; True clears and reloads the rows into the same
    ''' table, so the lookup stays bound.
    ''' </summary>
    Public Function CreateDataTableARTICULOS(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblArticulos.Columns.Add("ID_ARTICULO", GetType(String))
            tblArticulos.Columns.Add("ARTICULO", GetType(String))
            tblArticulos.Columns.Add("BAJA_B", GetType(Boolean))
        Else
            tblArticulos.Rows.Clear()
        End If


        Dim dr As DataRow
        Dim sql As String = "Select * from [VISTA COMBOBOX ARTICULOS] ORDER BY ARTICULO"

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        dr = ds.Tables("consulta").Rows(i)
                        tblArticulos.Rows.Add(CreateRow("ARTICULOS", dr))
                    Next

                    ' The grid columns are added only on the first load; adding them again on a
                    ' refresh would duplicate them.
                    If Refrescar = False Then

                        ' The id is the lookup's value but stays hidden; only ARTICULO is shown.
                        Dim col0 As GridColumn = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ID_ARTICULO")
                        col0.VisibleIndex = 0
                        col0.Visible = False

                        Dim col1 As GridColumn = RepositoryItemGridLookUpEditARTICULOS.View.Columns.AddField("ARTICULO")
                        col1.VisibleIndex = 1
                        col1.Caption = "Items"


                        With RepositoryItemGridLookUpEditARTICULOS
                            .DataSource = tblArticulos
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ARTICULO"
                            .DisplayMember = "ARTICULO"
                            .View.BestFitColumns() 'Si no le ajustás los tamaños
                        End With

                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, ex.Message, True, False)
                End Try
            End If

            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableARTICULOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblArticulos
    End Function

    ''' <summary>
    ''' Same pattern as CreateDataTableARTICULOS for the ID_ACCION lookup, reading [ACCIONES] by
    ''' name.
    ''' </summary>
    Public Function CreateDataTableACCIONES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblAcciones.Columns.Add("ID_ACCION", GetType(Integer))
            tblAcciones.Columns.Add("ACCION", GetType(String))
        Else
            tblAcciones.Rows.Clear()
        End If


        Dim dr As DataRow
        Dim sql As String = "Select * from [ACCIONES] ORDER BY ACCION"

        Dim cn As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, cn)
        Dim ds As New DataSet("consulta")

        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cn.Close()

                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        dr = ds.Tables("consulta").Rows(i)
                        tblAcciones.Rows.Add(CreateRow("ACCIONES", dr))
                    Next

                    If Refrescar = False Then

                        Dim col0 As GridColumn = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ID_ACCION")
                        col0.VisibleIndex = 0
                        col0.Visible = False

                        Dim col1 As GridColumn = RepositoryItemGridLookUpEditACCIONES.View.Columns.AddField("ACCION")
                        col1.VisibleIndex = 1
                        col1.Caption = "Items"

                        With RepositoryItemGridLookUpEditACCIONES
                            .DataSource = tblAcciones
                            .NullText = "[Elija un Item]"
                            .ValueMember = "ID_ACCION"
                            .DisplayMember = "ACCION"
                            .View.BestFitColumns() 'Si no le ajustás los tamaños
                        End With

                    End If
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, ex.Message, True, False)
                End Try
            End If

            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableACCIONES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblAcciones
    End Function

    ''' <summary>
    ''' CloseEditor commits a cell being edited before the form starts closing. The action is chosen
    ''' by caption text, so the captions set in Load must match these strings exactly.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        CaptionBotonera = e.Button.Caption
        GridViewITEMS.CloseEditor()

        Select Case e.Button.Caption
            Case "(F11) Guardar y Salir"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub

    ''' <summary>
    ''' Drops uncommitted edits of the current grid row, then sets the flags so that FormClosing
    ''' takes the no-changes branch and lets the form close.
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
    ''' Sets the flags so that FormClosing runs ACTUALIZAR_REGISTRO without a prompt and stays open
    ''' if it fails.
    ''' </summary>
    Private Sub GUARDAR()
        m_cancelar = True
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the header and writes it to row IdNexoItemLocal, returning False to keep the form
    ''' open. The item rows were already saved by GridViewITEMS_ValidateRow, so this updates only
    ''' [PAQ].
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try

            Dim cn As SqlConnection
            Dim cm As SqlCommand
            Dim sql As String
            Dim dr As SqlDataReader

            m_guardar = True

            ' An empty name fails at once; the focus goes back to the name box.
            If txtPaquete.Text = "" Then
                If XtraMessageBox.Show("Falta ingresar el nombre del paquete.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtPaquete.Focus()
                    m_guardar = False
                    Return False
                End If
            End If


            ' A grid with fewer than two rows is rejected: RowCount 1 fails, RowCount 2 passes.
            If (GridViewITEMS.RowCount <= 1) Then

                If XtraMessageBox.Show("Debe ingresar al menos un item en el paquete...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtPaquete.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' New package: any existing [PAQ] row with the same name blocks the save. Quotes in
            ' the name are doubled for the SQL literal.
            If mbAddNewFlag Then
                If CANTIDAD_REGISTROS("Select PAQ from [PAQ] where PAQ='" & txtPaquete.Text.Replace("'", "''") & "'") > 0 Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtPaquete.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' Existing package: a row with the same name is accepted only if its ID_PAQ,
                ' compared as text, is this package's id. Both queries run, because And does not
                ' short-circuit.
                If CANTIDAD_REGISTROS("Select PAQ from [PAQ] where PAQ='" & txtPaquete.Text.Replace("'", "''") & "'") > 0 And Not (DEVOLUCION_PRIMARIA_SQL("SELECT * from [PAQ] where PAQ='" & txtPaquete.Text.Replace("'", "''") & "'", "ID_PAQ") = IdRegistroActual.ToString) Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtPaquete.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If


            cn = New SqlConnection(CadenaConexionSQLWindows)
            cm = New SqlCommand

            ' The SET list holds the name, NRO for a new package only, and VIGENTE_B, which comes
            ' from the check box as a literal 1 or 0.
            sql = "update [PAQ] SET "
            sql = sql & "[" & Campos(1) & "]=@PAQ,"
            If mbAddNewFlag Then sql = sql & "[" & Campos(3) & "]=@NRO,"

            If CheckEditVIGENTE.CheckState = CheckState.Checked Then
                sql = sql & "[VIGENTE_B]=1"
            Else
                sql = sql & "[VIGENTE_B]=0"
            End If

            ' In add mode this targets the placeholder row created by GENERAR_ID_ACTUAL.
            sql = sql + " WHERE " & Campos(0) & "=" & IdNexoItemLocal

            cn.Open()
            cm = New SqlCommand(sql, cn)
            ' The name and a new package's number (its placeholder NRO is "-" and that number) are
            ' passed as parameters; the id and VIGENTE_B are literal values built into the SQL.
            cm.Parameters.AddWithValue("@PAQ", txtPaquete.Text)
            ' The padded control text becomes an integer, e.g. "00000042" gives 42, replacing the
            ' "-" placeholder NRO.
            If mbAddNewFlag Then cm.Parameters.AddWithValue("@NRO", CInt(txtCONTROL.Text))
            dr = cm.ExecuteReader
            cn.Close()

            'Graba el ´último ID del registro para el modo ADDSIMPLE
            ValorNuevoSimple = IdNexoItemLocal

            Return True

        Catch ex As Exception
            ' Any exception is shown, and the False return makes FormClosing cancel the close.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Suppresses the grid's own handling of an invalid row, so the user sees the column errors and
    ''' texts set in GridViewITEMS_ValidateRow.
    ''' </summary>
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' A new item row gets as its default ID_ACCION the value DEVOLUCION_PRIMARIA returns for
    ''' ACCIONES with "N/A".
    ''' </summary>
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow
        Dim gridView As GridView = CType(sender, GridView)
        gridView.SetFocusedRowCellValue(gridView.Columns("ID_ACCION"), DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True))
    End Sub

    ''' <summary>
    ''' Normalises an edited cell value and, when the article changes, fills the row from the
    ''' article's data.
    ''' </summary>
    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor

        Dim gridView As GridView = CType(sender, GridView)

        ' A DBNull value is left as is, so none of the defaults below apply to it.
        If IsDBNull(e.Value) Then Exit Sub

        gridView.ClearColumnErrors()


        Select Case gridView.FocusedColumn.FieldName.ToUpper

            Case "ID_ARTICULO"

                'le pones el foco en el GRID
                'tecleás un caracter
                'lo valída y deja el campo vacío pero no sale como NULL

                If e.Value = Nothing Then
                    ' Under loose comparison an empty value equals Nothing, so it is replaced by 1
                    ' before the lookup.
                    e.Value = 1
                End If

                ' Loads mItemVenta for the chosen article; the lines below read from it.
                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(CStr(0), CStr(e.Value), False)
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "RUBRO", mItemVenta.Rubro)
                ' The unit price is stored with IVA included, e.g. PUnitario 100 and PorcIva 21
                ' give 121.
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "PUNIT", mItemVenta.PUnitario * (1 + mItemVenta.PorcIva / 100))
                ' Quantity resets to 1, and IVA and TOTAL to 0; HiddenEditor recomputes them once
                ' the editor closes.
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "CANTIDAD", 1)
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "IVA", 0)
                gridView.SetRowCellValue(gridView.FocusedRowHandle, "TOTAL", 0)

            Case "CANTIDAD"
                If e.Value = Nothing Then
                    e.Value = 0
                End If
                ' Kept for the total, although HiddenEditor reads it again from the row.
                Cantidad = e.Value

            Case "PUNIT"
                If e.Value = Nothing Then
                    e.Value = 0
                End If
                PrecioUnitario = e.Value

            ' An empty IVA rate or amount becomes 0 and nothing else is done.
            Case "PORC_IVA"
                If e.Value = Nothing Then
                    e.Value = 0
                    Exit Sub
                End If


            Case "IVA"
                If e.Value = Nothing Then
                    e.Value = 0
                    Exit Sub
                End If

            Case "TOTAL"
                If e.Value = Nothing Then
                    e.Value = 0
                End If

                TotalItem = e.Value

                Exit Sub
        End Select


    End Sub

    ''' <summary>
    ''' Runs after any cell editor closes and recomputes the focused row's derived amounts.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor

        Dim gridView As GridView = CType(sender, GridView)

        If gridView.FocusedColumn.FieldName = "ID_ARTICULO" Then
            If Not clone Is Nothing Then
                clone.Dispose()
                clone = Nothing
            End If
        End If

        ' No recompute until price, quantity and article are all present, e.g. on a new row before
        ' an article is chosen.
        If IsDBNull(gridView.GetRowCellValue(gridView.FocusedRowHandle, "PUNIT")) Then
            Exit Sub
        End If

        If IsDBNull(gridView.GetRowCellValue(gridView.FocusedRowHandle, "CANTIDAD")) Then
            Exit Sub
        End If

        If IsDBNull(gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID_ARTICULO")) Then
            Exit Sub
        End If


        PrecioUnitario = gridView.GetRowCellValue(gridView.FocusedRowHandle, "PUNIT")
        Cantidad = gridView.GetRowCellValue(gridView.FocusedRowHandle, "CANTIDAD")

        ' IVA is recomputed only after the article editor closes: the rate applied to PUNIT, e.g.
        ' 21% of 121 gives 25.41.
        If gridView.FocusedColumn.FieldName = "ID_ARTICULO" Then
            If IsNothing(gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID_ARTICULO")) Then
                Iva = 0
            Else

                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(CStr(0), gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID_ARTICULO"), False)

                Iva = mItemVenta.PorcIva / 100 * PrecioUnitario


            End If
            gridView.SetRowCellValue(gridView.FocusedRowHandle, "IVA", Iva)
        End If

        ' TOTAL is price times quantity, e.g. 121 × 3 = 363, after any editor closes.
        gridView.SetRowCellValue(gridView.FocusedRowHandle, "TOTAL", PrecioUnitario * Cantidad)


    End Sub

    ''' <summary>
    ''' Validates an item row and saves it straight to [PAQ ITEMS]: new rows are inserted, existing
    ''' ones updated. Setting e.Valid False keeps the row in edit and blocks the commit.
    ''' </summary>
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow

        Dim gridView As GridView = CType(sender, GridView)
        Dim FueraBit As Integer

        Dim exist As Integer

        ' Ties the row to the current package before any check, so the insert uses
        ' IdNexoItemLocal.
        e.Row.Item("ID_PAQ") = IdNexoItemLocal

        If e.Row.Item("ID_ARTICULO").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un item."
            gridView.SetColumnError(gridView.Columns("ID_ARTICULO"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        End If

        ' The action is required just like the article, with the same message text.
        If e.Row.Item("ID_ACCION").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar un item."
            gridView.SetColumnError(gridView.Columns("ID_ACCION"), "Debe ingresar un item.")
            e.Valid = False
            Exit Sub
        End If

        gridView.ClearColumnErrors()

        ' DBNull gives an empty string, which compares equal to Nothing, so DBNull becomes ""
        ' before the SQL is built.
        If e.Row.Item("DESCRIPCION").ToString = Nothing Then
            e.Row.Item("DESCRIPCION") = ""
        End If

        If e.Row.Item("RUBRO").ToString = Nothing Then
            e.Row.Item("RUBRO") = ""
        End If

        If e.Row.Item("CANTIDAD").ToString & "" = "" Then
            e.ErrorText = "Debe ingresar una cantidad del item en cuestión."
            gridView.SetColumnError(gridView.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If

        ' Zero and negative quantities are rejected, e.g. 0 or -1.
        If CDbl(e.Row.Item("CANTIDAD")) <= 0 Then
            e.ErrorText = "La cantidad ingresada debe ser mayor de cero."
            gridView.SetColumnError(gridView.Columns("CANTIDAD"), e.ErrorText)
            e.Valid = False
            Exit Sub
        End If

        ' IVA is recomputed from the stored article's rate, overriding the cell, e.g. PUNIT 121 at
        ' 21% gives 25.41.
        DEVOLUCION_DETALLE_ITEM_COMPROBANTES(CStr(0), e.Row.Item("ID_ARTICULO").ToString, False)

        e.Row.Item("PORC_IVA") = mItemVenta.PorcIva
        e.Row.Item("IVA") = CDbl(e.Row.Item("PUNIT")) * (mItemVenta.PorcIva / 100)


        'VALORES NULL
        If e.Row.Item("TOTAL").ToString & "" = "" Then
            e.Row.Item("TOTAL") = "0,00"
        End If

        'Chequea si ya existe o no el mismo código en el comprobante
        exist = CANTIDAD_REGISTROS("Select ID_PAQ,ID_ARTICULO from [PAQ ITEMS] where ID_PAQ=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"))
        ' A new row fails if the package already has this article in the database.
        If gridView.IsNewItemRow(e.RowHandle) Then
            If exist > 0 Then
                e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                gridView.SetColumnError(gridView.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                e.Valid = False
                Exit Sub
            End If
        Else
            ' An edited row may keep its article only if the matching database row is itself,
            ' compared by ID_IC as text.
            If exist > 0 Then
                If e.Row.Item("ID_IC").ToString & "" <> DEVOLUCION_PRIMARIA_SQL("Select ID_IC,ID_PAQ,ID_ARTICULO from [PAQ ITEMS] where ID_PAQ=" & IdNexoItemLocal & " and ID_ARTICULO=" & e.Row.Item("ID_ARTICULO"), "ID_IC") Then
                    e.ErrorText = "El artículo ya fué ingresado en este comprobante."
                    gridView.SetColumnError(gridView.Columns("ID_ARTICULO"), "El artículo ya fué ingresado en este comprobante.")
                    e.Valid = False
                    Exit Sub
                End If
            End If

        End If

        'CONVERSION de VARIABLES PARA EL SQL
        If e.Row.item("FUERA_B").ToString = "True" Or e.Row.item("FUERA_B").ToString = "Verdadero" Then
            ' FUERA_B is turned into 1 or 0 for the SQL; either text form of True counts, and
            ' DBNull gives 0.
            FueraBit = 1
        Else : FueraBit = 0
        End If


        ' Numbers are written through FORMATO_IMPORTE, and ID_PH is written as 0.
        If gridView.IsNewItemRow(e.RowHandle) Then

            Try
                If Not EJECUTAR_SQL("insert into [PAQ ITEMS] (ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & e.Row.Item("ID_PAQ") & "," & e.Row.Item("ID_ARTICULO") & ",'" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "'," & _
                                 FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) & "," & FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & "," & FORMATO_IMPORTE(e.Row.Item("PORC_IVA").ToString) & "," & FORMATO_IMPORTE(e.Row.Item("IVA").ToString) & "," & FORMATO_IMPORTE(e.Row.Item("TOTAL").ToString) & ",0" & "," & FueraBit & "," & e.Row.Item("ID_ACCION") & ")") Then
                    ' When the insert returns False the row stays invalid, and ID_IC is not
                    ' filled.
                    e.Valid = False
                    Exit Sub
                End If
                ' Takes the newest ID_IC of this package and article as the id of the row just inserted.
                ' It must be set before the grid commits the row, because the key column disallows
                ' null.
                e.Row.Item("ID_IC") = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_IC from [PAQ ITEMS] where ID_PAQ=@p0 and ID_ARTICULO=@p1 ORDER BY ID_IC DESC", e.Row.Item("ID_PAQ"), e.Row.Item("ID_ARTICULO"))

            Catch ex As Exception
                ' Database errors are rethrown wrapped, with the original text appended.
                Throw New Exception("system row: " & ex.ToString)
            End Try

        Else

            Try

                ' The update is keyed by both ID_IC and the package id, so a row of another
                ' package is never changed.
                If Not EJECUTAR_SQL(("update [PAQ ITEMS] set ") & "ID_ARTICULO=" & e.Row.Item("ID_ARTICULO").ToString & ",DESCRIPCION='" & e.Row.Item("DESCRIPCION").ToString.Replace("'", "''") & "',PUNIT=" & FORMATO_IMPORTE(e.Row.Item("PUNIT").ToString) & ",CANTIDAD=" & FORMATO_IMPORTE(e.Row.Item("CANTIDAD").ToString) & ",PORC_IVA=" & FORMATO_IMPORTE(e.Row.Item("PORC_IVA").ToString) & ",IVA=" & FORMATO_IMPORTE(e.Row.Item("IVA").ToString) & ",TOTAL=" & FORMATO_IMPORTE(e.Row.Item("TOTAL").ToString) & ",FUERA_B=" & FueraBit & ",ID_ACCION=" & e.Row.Item("ID_ACCION").ToString & " WHERE ID_IC=" & e.Row.Item("ID_IC").ToString & " and ID_PAQ=" & IdNexoItemLocal) Then
                    e.Valid = False
                End If

            Catch ex As Exception
                Throw New Exception("Update error :" & ex.ToString)
            End Try

        End If

    End Sub


    ''' <summary>
    ''' Delete on the grid removes the focused item from the database, then from the grid, after a
    ''' confirmation.
    ''' </summary>
    Private Sub GridViewITEMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewITEMS.KeyDown

        Dim gridView As GridView = CType(sender, GridView)

        ' Negative handles, such as the new item row, have no saved row to delete.
        If gridView.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        If GridViewITEMS.Editable = False Then
            Exit Sub
        End If

        If (e.KeyCode = Keys.Delete) Then
            ' Prefixing "0" turns a null ID_IC into 0 and keeps real ids, e.g. 57 becomes "057",
            ' which converts to 57.
            Dim IdCC_ItemsLocal As Integer = CInt("0" & gridView.GetRowCellValue(gridView.FocusedRowHandle, "ID_IC")).ToString()

            If XtraMessageBox.Show("Desea borrar el registro ( " & CStr(gridView.GetRowCellValue(gridView.FocusedRowHandle, "DESCRIPCION")) & " ) ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

            Try
                ' The grid row is removed only if the database delete returns True.
                If Not EJECUTAR_SQL("delete from [PAQ ITEMS] where ID_IC=" & IdCC_ItemsLocal) Then
                    Exit Sub
                End If


                gridView.DeleteRow(gridView.FocusedRowHandle)
            Catch ex As Exception
                Throw New Exception("Delete error: " & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Posts the FUERA_B check box value to the row as soon as its state changes, so RowCellStyle
    ''' recolours it without waiting for the editor to close.
    ''' </summary>
    Private Sub ControlColor(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridViewITEMS.FocusedRowHandle < 0 Then
            Exit Sub
        End If


        GridViewITEMS.PostEditor()

    End Sub

    ''' <summary>
    ''' Rows marked FUERA_B are drawn white on blue; rows where FUERA_B is empty (DBNull) are
    ''' skipped before CBool runs.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle < 0 Then
            Exit Sub
        End If

        If view.GetRowCellValue(e.RowHandle, "FUERA_B").ToString = "" Then Exit Sub

        If CBool(view.GetRowCellValue(e.RowHandle, "FUERA_B")) Then
            e.Appearance.BackColor = Drawing.Color.DodgerBlue
            e.Appearance.ForeColor = Drawing.Color.White
        End If

    End Sub

    ''' <summary>
    ''' Button 1 of the action lookup opens RegistroSimple, set up through mRegistroSimple for the
    ''' ACCIONES table, to add an action. The list is then reloaded and the editor gets
    ''' ValorNuevoSimple.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditACCIONES_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditACCIONES.ButtonClick
        If e.Button.Index = 1 Then

            mRegistroSimple.frmCaption = "Acciones"
            mRegistroSimple.frmLabel = "Acción"
            mRegistroSimple.frmNombreTabla = "ACCIONES"
            mRegistroSimple.frmNombreIdRegistro = "ID_ACCION"
            mRegistroSimple.frmNombreRegistro = "ACCION"

            AgregaItem = True
            IdNexoItem = CStr(0)

            ' Cleared before the dialog, so whatever it holds afterwards comes from the dialog.
            ValorNuevoSimple = ""
            RegistroSimple.ShowDialog()
            RegistroSimple.Dispose()

            Application.DoEvents()
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            ' True reloads the rows into the same tblAcciones, which the lookup is still bound to.
            CreateDataTableACCIONES(True)
            PantallaPrincipal.Cursor = Cursors.Default


            If ValorNuevoSimple IsNot Nothing Then
                If GridViewITEMS.ActiveEditor IsNot Nothing Then
                    GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                End If

            End If

            ' Reset so that later readers of the shared value do not see this one.
            ValorNuevoSimple = ""

        End If
    End Sub


    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        CONTROL_TECLADO(sender, e)
    End Sub

    ''' <summary>
    ''' Delete typed in the article lookup editor is handled as a request to delete the row.
    ''' </summary>
    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                DEL_ROW()
        End Select
    End Sub

    Private Sub DEL_ROW()

        ' This path is allowed only in add mode.
        If mbAddNewFlag = False Then Exit Sub

        ' An empty grid or a negative handle, such as the new item row, has no row to delete.
        If GridViewITEMS.RowCount < 1 Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        ' Only Cancel stops here; OK goes on to the delete.
        If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub

        ' ValidateRow has already saved the row, so it is deleted from [PAQ ITEMS] as in the grid's
        ' KeyDown ("0" & a null ID_IC gives 0, which deletes nothing).
        If Not EJECUTAR_SQL_PARAMETROS("delete from [PAQ ITEMS] where ID_IC=@p0", CInt("0" & GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_IC"))) Then Exit Sub

        ' LayoutChanged redraws the grid after the row is removed.
        GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
        GridViewITEMS.LayoutChanged()

    End Sub

    ''' <summary>
    ''' Button 1 of the article lookup opens AbmSelectorItem to add an article, then reloads the
    ''' list and puts the new id into the cell being edited.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick

        If e.Button.Index = 1 Then

            AgregaItem = True
            IdNexoItem = CStr(0)
            ValorNuevoSimple = ""

            ' The shared ModoAddSimple is True only while the dialog is open. It is the flag Load
            ' reads to start in add mode, and it is reset right after.
            ModoAddSimple = True

            AbmSelectorItem.ShowDialog()
            AbmSelectorItem.Dispose()

            ModoAddSimple = False

            ' An empty ValorNuevoSimple means nothing was added, so the list is not reloaded.
            If ValorNuevoSimple = "" Then Exit Sub

            Application.DoEvents()

            PantallaPrincipal.Cursor = Cursors.WaitCursor
            ' True reloads the rows into the same tblArticulos, which the lookup is still bound
            ' to.
            CreateDataTableARTICULOS(True)
            PantallaPrincipal.Cursor = Cursors.Default

            If ValorNuevoSimple IsNot Nothing Then
                If GridViewITEMS.ActiveEditor IsNot Nothing Then
                    ' The new id is set in the active editor, and the editor is then hidden.
                    GridViewITEMS.ActiveEditor.EditValue = ValorNuevoSimple
                    GridViewITEMS.ActiveEditor.Hide()

                End If
            End If

            ValorNuevoSimple = ""

        End If
    End Sub

    ''' <summary>
    ''' Passes the package id through IdPreRepuestos to EsquemaAuto. Afterwards it reloads the
    ''' articles and the items, since the dialog may have changed both; the items reload in place
    ''' into the bound tblItems.
    ''' </summary>
    Private Sub btnCargaRapida_Click(sender As System.Object, e As System.EventArgs) Handles btnCargaRapida.Click

        IdPreRepuestos = IdNexoItemLocal

        EsquemaAuto.ShowDialog()
        EsquemaAuto.Dispose()

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(True)
        CreateDataTableCC_ITEMS(True)

    End Sub

    Private Sub RepositoryItemCalcEditPUNIT_ButtonPressed(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemCalcEditPUNIT.ButtonPressed

    End Sub

    ''' <summary>
    ''' Same flow as btnCargaRapida_Click, but with EsquemaCalbeDor.
    ''' </summary>
    Private Sub btnCargaAvanzada_Click(sender As System.Object, e As System.EventArgs) Handles btnCargaAvanzada.Click

        IdPreRepuestos = IdNexoItemLocal

        EsquemaCalbeDor.ShowDialog()
        EsquemaCalbeDor.Dispose()

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(True)
        CreateDataTableCC_ITEMS(True)

    End Sub
End Class
