' Edits one row of the [ESTADOS OT PANEL] table, picked by the global IndiceItemPanelOt. On load
' it fills the state lookup from ESTADOS OT, copies the matching panel rows into tbl, binds the
' lookup's EditValue to tbl's ID_EO column and paints lblcolor from the stored RGB. The lookup's
' buttons either add a new state through the shared RegistroSimple dialog, driven by global
' variables, or pick a colour. F11 or the save button writes ID_EO and the label colour back to
' the first loaded row, and F12 or the exit button closes the form.
Imports System.Data.SqlClient
Public Class CustomizarItemPanelOt

    ''' <summary>
    ''' Set to True only by CERRAR, so a close through GUARDAR leaves it False.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Holds copies of the panel rows in Campos column order; only its first row is shown and
    ''' saved.
    ''' </summary>
    Private tbl As New DataTable("ESTADOS OT PANEL")
    Private tblEstados As New DataTable("ESTADOS OT")
    ''' <summary>
    ''' Gives the column order used both to create tbl's columns and to copy values in CreateRow;
    ''' Campos(1), ID_EO, is the column bound to the lookup.
    ''' </summary>
    Private Campos() As String = New String(3) {"ID_EP", "ID_EO", "RGB", "INDICE"}
    Private mbAddNewFlag As Boolean

    ''' <summary>
    ''' Builds an object array in the target table's column order so it can be passed straight to
    ''' Rows.Add. An unrecognised table name returns Nothing, and the ESTADOS OT case copies only
    ''' ID_EO and EO.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ESTADOS OT PANEL"
                Dim row(3) As Object
                row(0) = dr(Campos(0))
                row(1) = dr(Campos(1))
                row(2) = dr(Campos(2))
                row(3) = dr(Campos(3))
                Return row

            Case "ESTADOS OT"
                Dim row(1) As Object
                row(0) = dr("ID_EO")
                row(1) = dr("EO")
                Return row

        End Select

        Return Nothing
    End Function

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    ''' <summary>
    ''' F11 and F12 run the same routines as the two BOTONERA buttons.
    ''' </summary>
    Private Sub CustomizarItemPanelOt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Call CERRAR()
            Case Keys.F11
                Call GUARDAR()
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        lblboton.Text = "cancelado"
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Only the first row loaded for the current panel index is updated; with none loaded, or
        ' a failed update, the form stays open. RGB is stored as the signed ARGB integer from
        ' ToArgb, e.g. opaque red FF0000 gives -65536; the value is read back with Color.FromArgb.
        If tbl.Rows.Count = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No hay datos cargados para guardar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If USR_SQL.EJECUTAR_SQL("update [ESTADOS OT PANEL] set ID_EO=" & Me.GridLookUpEditEO.EditValue & ",RGB=" & Me.lblcolor.BackColor.ToArgb & " where ID_EP=" & tbl.Rows(0)("ID_EP")) = False Then Exit Sub
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matching is on the exact caption text, so changing a caption in the designer stops that
        ' button from doing anything.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                Call GUARDAR()
            Case "(F12) Salir"
                Call CERRAR()
        End Select
    End Sub


    Private Sub CustomizarItemPanelOt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The state list is loaded first, so the lookup already has its items when CreateDataTable
        ' binds ID_EO to it.
        Call CreateDataTableESTADOS()
        Call CreateDataTable()
        GridLookUpEditEO.Focus()
    End Sub


    Function CreateDataTableESTADOS(Optional ByVal Refrescar As Boolean = False) As DataTable
        ' Refrescar is passed through; ADD_ITEM passes True so the list reloads after a state is
        ' added.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblEstados, GridLookUpEditEO, "ESTADOS OT", "ID_EO", "EO", "Estado OT", False, Refrescar)
    End Function

    Function CreateDataTable() As DataTable
        Dim i As Integer = 0
        ' If tbl already has these columns, the first duplicate Add throws and the Catch swallows
        ' it, so the existing columns are kept.
        Try
            tbl.Columns.Add(Campos(i), System.Type.GetType("System.Int32"))
            i += 1
            tbl.Columns.Add(Campos(i), System.Type.GetType("System.Int32"))
            i += 1
            tbl.Columns.Add(Campos(i), System.Type.GetType("System.Int32"))
            i += 1
            tbl.Columns.Add(Campos(i), System.Type.GetType("System.Int32"))
        Catch
            Err.Clear()

        End Try

        ' Every row with this INDICE is loaded, but only row 0 is used later.
        Dim Sql As String = "Select * from [ESTADOS OT PANEL] where INDICE=" & USR_VariablesGlobalesProyecto.IndiceItemPanelOt
        Dim cnnx As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(Sql, cnnx)
        Dim dss As New DataSet("consulta")

        Try
            ' An open failure is reported; the State check then skips the load and leaves tbl
            ' empty.
            Try
                cnnx.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            If cnnx.State = ConnectionState.Open Then
                Try
                    da.Fill(dss, "consulta")
                    ' The connection closes right after Fill, because the rows are then copied
                    ' from the DataSet; the Dispose below also runs on the path where it never
                    ' opened.
                    cnnx.Close()
                    Dim f As Integer
                    For f = 0 To dss.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("ESTADOS OT PANEL", dss.Tables("consulta").Rows(f)))
                    Next
                    ' The lookup now shows and edits ID_EO of tbl's current row, so GUARDAR reads
                    ' the chosen state from EditValue.
                    GridLookUpEditEO.DataBindings.Add("EditValue", tbl, Campos(1))
                    ' Row 0 is taken as the row being edited; with no rows this throws and the
                    ' error handler runs. A NULL RGB keeps the designer colour.
                    If Not IsDBNull(tbl.Rows(0)("RGB")) Then lblcolor.BackColor = Color.FromArgb(tbl.Rows(0)("RGB"))
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

                End Try
            End If
            cnnx.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl
    End Function


    Private Sub GridLookUpEditEO_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditEO.ButtonClick
        ' Button 0 does nothing, button 1 adds a state, and button 2 picks the colour.
        Select Case e.Button.Index
            Case 0
                'NO HACEMOS NADA
            Case 1
                Call ADD_ITEM("ESTADOS OT")

            Case 2
                Dim MyDialog As New ColorDialog()
                Using MyDialog
                    Dim MyReturnValue As DialogResult = MyDialog.ShowDialog
                    If MyReturnValue = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                    Dim intColor As Integer = MyDialog.Color.ToArgb
                    ' Only the label changes here; the colour reaches the database when GUARDAR
                    ' reads lblcolor.BackColor.
                    lblcolor.BackColor = MyDialog.Color
                End Using

        End Select

    End Sub

    ''' <summary>
    ''' Fills the mRegistroSimple globals that tell RegistroSimple which table and columns to edit,
    ''' then shows it. A non-empty ValorNuevoSimple afterwards means a value was added. The list is
    ''' then reloaded, and the new value's key, looked up with DEVOLUCION_PRIMARIA, is selected.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "ESTADOS OT"
                ' The permission check comes before any dialog is shown; without TBL_ADD nothing
                ' is added.
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Estados Orden de Trabajo"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Estado Orden"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "ESTADOS OT"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_EO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "EO"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = CType(0, String)

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()
                ' An empty value means nothing was added, so the list is not reloaded.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                Call CreateDataTableESTADOS(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then
                    GridLookUpEditEO.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                End If
                ' Cleared so the next call starts from an empty value.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            Case Else
                ' Other table names skip every step, but the globals set at the start of the
                ' routine stay changed.
                GoTo Saltear
        End Select
Saltear:

    End Sub


    Private Sub GridLookUpEditEO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditEO.KeyDown
        ' Keys.Add is the numeric keypad plus key, a keyboard shortcut for the lookup's add
        ' button.
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("ESTADOS OT")
        End If
    End Sub


End Class
