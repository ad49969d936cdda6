''' <summary>
''' Dialog that gathers filters for the income/expense flow report and generates it. Load fills the
''' entity lookup from a provider or client view, chosen by the shared
''' USR_VariablesGlobalesProyecto.EsProveedor flag, and presets the date range. The radio groups
''' then switch that flag and reload or hide the lookup. GUARDAR validates the dates, builds a
''' subtitle from the chosen filters, calls USR_SQL.GENERAR_RPT_FLUJO_IE and closes. CERRAR closes
''' without generating and sets the shared mbCancelar flag; both exits set m_cancelar first so the
''' FormClosing guard lets the form close.
''' </summary>
Public Class RPT_Flujo_IE
    Private tbl As New DataTable("ENTIDADES")
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' A user close is refused until CERRAR or GUARDAR sets m_cancelar, so the window close box and
    ''' Alt+F4 do nothing; every exit path must set the flag before calling Close.
    ''' </summary>
    Private Sub RPT_Flujo_IE_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        ElseIf m_cancelar = False Then
            ' A close not started by the user, such as application shutdown, gets past the guard
            ' without either exit routine, so it is reported to the rest of the project as a
            ' cancel.
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If
    End Sub

    Private Sub RPT_Flujo_IE_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
                Exit Sub
            Case Keys.F11
                GUARDAR()
                Exit Sub
        End Select
    End Sub

    Private Sub RPT_Flujo_IE_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' This first load uses whatever EsProveedor already holds; the flag is forced to True and
        ' the list reloaded just below, so the form always opens on providers.
        CreateDataTableENTIDADES(False)

        'CARGAR ENTIDADES
        USR_VariablesGlobalesProyecto.EsProveedor = True
        Cursor.Current = Cursors.WaitCursor
        CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default
        ' Preselects the entity whose ID_ENTIDAD is 1, because EditValue matches the lookup's
        ' value column.
        GridLookUpEditENTIDAD.EditValue = 1
        GridLookUpEditENTIDAD.Select()

        '------------RANGO PREDEFINIDO CON EL EJERCICIO VIGENTE--------------
        txtDesde.EditValue = "01/01/2013"
        Dim U_FUNC As New KRN_FuncionesGenerales.FuncionesGenerales
        ' The end date comes from the server's clock rather than the local machine's.
        txtHasta.EditValue = U_FUNC.DEVOLVER_FECHA_SERVER(False)
        '--------------------------------------------------------------------

        'LIMPIAR CLASES DE LA REFERENCIA
        U_FUNC = Nothing
    End Sub

    ''' <summary>
    ''' Binds tbl to the lookup with ID_ENTIDAD as the value and ENTIDAD_COMPLETA as the display
    ''' text. The view is picked by the shared EsProveedor flag, so callers must set that flag
    ''' before calling. Refrescar is passed through, and the function returns what CARGAR_COMBOBOX
    ''' returns.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            CreateDataTableENTIDADES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, Me.GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Else
            CreateDataTableENTIDADES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, Me.GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        End If
    End Function

    Private Sub RadioGroupENTIDAD_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RadioGroupENTIDAD.SelectedIndexChanged
        ' Index 0 means all entities, so no lookup is needed. Index 1 reloads the list for the
        ' current type before showing it.
        Select Case RadioGroupENTIDAD.SelectedIndex
            Case 0
                GridLookUpEditENTIDAD.Visible = False
            Case 1
                Cursor.Current = Cursors.WaitCursor
                CreateDataTableENTIDADES(True)
                Cursor.Current = Cursors.Default
                GridLookUpEditENTIDAD.Visible = True
        End Select
    End Sub

    Private Sub RadioGroupTIPO_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RadioGroupTIPO.SelectedIndexChanged
        Select Case RadioGroupTIPO.SelectedIndex
            Case 0 : USR_VariablesGlobalesProyecto.EsProveedor = True
            Case 1
                USR_VariablesGlobalesProyecto.EsProveedor = False
                ' Switching to clients also resets the entity choice to "all", which fires the
                ' handler above and hides the lookup. Index 2 leaves EsProveedor unchanged, so the
                ' reload below keeps the previous type's list.
                RadioGroupENTIDAD.SelectedIndex = 0
        End Select
        CreateDataTableENTIDADES(True)
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are dispatched by their caption text, so renaming a button caption stops its
        ' action.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' mbCancelar tells the calling code that no report was made, and m_cancelar lets
        ' FormClosing accept this close.
        USR_VariablesGlobalesProyecto.mbCancelar = True
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        Dim oBuenaValidacion As Boolean = True
        Dim lmensajeusuario As String = ""

        'VALIDACIONES
        If RadioGroupFECHA.Visible = True Then
            If txtDesde.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDesde.Select()
                Exit Sub
            End If
            If txtHasta.Text = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtHasta.Select()
                Exit Sub
            End If
            If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDesde.Select()
                Exit Sub
            End If
        End If

        '--------------------------------------------------------------------
        'CONSTRUIR SUBTÍTULO PARA EL REPORTE CON LOS FILTROS SELECCIONADOS
        '--------------------------------------------------------------------
        Dim Subtitulo As String

        ' Besides building the subtitle, this stores the chosen type in the shared EsProveedor
        ' flag; option 2 leaves that flag as it was.
        Select Case RadioGroupTIPO.SelectedIndex
            Case 0
                USR_VariablesGlobalesProyecto.EsProveedor = True
                Subtitulo = "Entidades Proveedores ;"
            Case 1
                USR_VariablesGlobalesProyecto.EsProveedor = False
                Subtitulo = "Entidades Clientes ;"
            Case 2
                Subtitulo = "Entidades Clientes y Proveedores ;"
        End Select

        If RadioGroupENTIDAD.SelectedIndex = 0 Then
            Subtitulo &= "Todas las entidades ;"
        Else
            ' The subtitle shows the entity's name, looked up in VISTA ENTIDADES by the text
            ' displayed in the lookup.
            Subtitulo &= "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", GridLookUpEditENTIDAD.Text, True) & " ;"
        End If

        If RadioGroupDETALLE.SelectedIndex = 0 Then
            Subtitulo &= "(Resumido) ;"
        Else
            Subtitulo &= "(Detallado) ;"
        End If

        Subtitulo &= "F.Comp.: " & txtDesde.Text & " al " & txtHasta.Text & " ;"

        ' For providers, all entities, summarised, from 01/01/2013 to 15/03/2013, the result is
        ' "(Entidades Proveedores ;Todas las entidades ;(Resumido) ;F.Comp.: 01/01/2013 al
        ' 15/03/2013 ;)".
        Subtitulo = "(" & Subtitulo & ")"
        txtSubtitulo.Text = Subtitulo

        txtFiltro.Text = lmensajeusuario 'Para pasarle al reporte lo que se armo el primer text para informar al usuario

        'GENERAR REPORTE
        If RadioGroupENTIDAD.SelectedIndex = 0 Then
            Call USR_SQL.GENERAR_RPT_FLUJO_IE(txtDesde.Text, txtHasta.Text, 0)
        Else
            Call USR_SQL.GENERAR_RPT_FLUJO_IE(txtDesde.Text, txtHasta.Text, GridLookUpEditENTIDAD.EditValue)
        End If

        ' m_cancelar is set first so FormClosing does not cancel this close; mbCancelar is left
        ' untouched on this path.
        m_cancelar = True
        MyBase.Close()
    End Sub

End Class
