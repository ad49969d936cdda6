Imports DevExpress.XtraEditors

''' <summary>
''' Dialog that collects the filters for the overdue-balances report, builds a readable subtitle
''' from them, and calls SIS_FuncionesCtaCte.GENERAR_RPT_SALDOS_ENTIDADES. The shared flags
''' USR_VariablesGlobalesProyecto.EsProveedor and mbCancelar carry the entity type and the way the
''' form was closed.
''' </summary>
Public Class RPT_SaldosVencidos
    ''' <summary>
    ''' Every call to CARGAR_COMBOBOX for the entity lookup passes this same table, whether it loads
    ''' the supplier view or the customer view.
    ''' </summary>
    Dim tbl As New Data.DataTable("ENTIDADES")
    ''' <summary>
    ''' Backing table for the salesperson lookup, filled only through CreateDataTableVIAJANTES.
    ''' </summary>
    Dim tblViajantes As New Data.DataTable("VIAJANTES")

    Private Sub RPT_SaldosVencidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first load uses whatever EsProveedor held on entry. The flag is then forced to True,
        ' so the refresh below reloads the supplier view.
        CreateDataTableENTIDADES(False)
        USR_VariablesGlobalesProyecto.EsProveedor = True
        Cursor.Current = Cursors.WaitCursor
        CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default
        ' The value is set as the string "1", while the report later reads EditValue as the entity
        ' argument.
        GridLookUpEditENTIDAD.EditValue = "1"
        GridLookUpEditENTIDAD.Select()
        ' Loaded without refresh here. RadioGroupVIAJANTES_SelectedIndexChanged reloads the list
        ' with Refrescar True when a single salesperson is chosen.
        CreateDataTableVIAJANTES(False)

        ' The start date is a fixed literal. The end date is whatever DEVOLVER_FECHA_SERVER(False)
        ' returns, and the helper object is released right after the call.
        txtDesde.EditValue = "01/01/2013"
        Dim objFechaServidor = New KRN_FuncionesGenerales.FuncionesGenerales
        txtHasta.EditValue = objFechaServidor.DEVOLVER_FECHA_SERVER(False)
        objFechaServidor = Nothing
        ' Index 2 maps to "T" (debit and credit balances) in the Aceptar branch, so that is the
        ' default mode.
        RadioGroupModo.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' The view name depends only on EsProveedor at call time. Callers in this form ignore the
    ''' returned table and rely on the lookup being filled.
    ''' </summary>
    Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As Data.DataTable
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Else
            Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        End If
    End Function

    Function CreateDataTableVIAJANTES(ByVal Refrescar As Boolean) As Data.DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblViajantes, GridLookUpEditVIAJANTES, "VIAJANTES", "ID_VIAJANTE", "VIAJANTE", "Viajante", False, Refrescar)
    End Function

    ''' <summary>
    ''' Index 2 (both types) has no case, so the flag and the salesperson group keep whatever state
    ''' the previous choice left.
    ''' </summary>
    Private Sub RadioGroupTIPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupTIPO.SelectedIndexChanged
        Select Case RadioGroupTIPO.SelectedIndex
            Case 0
                USR_VariablesGlobalesProyecto.EsProveedor = True
                RadioGroupENTIDAD.SelectedIndex = 0
                ' Salesperson filtering applies only to customers, so the group is hidden for
                ' suppliers.
                RadioGroupVIAJANTES.Visible = False
            Case 1
                USR_VariablesGlobalesProyecto.EsProveedor = False
                ' Forcing "all entities" hides the lookup, so an id from the supplier list is not
                ' submitted. The customer list loads only when "Entidad" is picked again.
                RadioGroupENTIDAD.SelectedIndex = 0
                RadioGroupVIAJANTES.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 means all entities, and the report is then called with entity 0 instead of the
    ''' lookup value.
    ''' </summary>
    Private Sub RadioGroupENTIDAD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupENTIDAD.SelectedIndexChanged
        Select Case RadioGroupENTIDAD.SelectedIndex
            Case 0
                GridLookUpEditENTIDAD.Visible = False
            Case 1
                Cursor.Current = Cursors.WaitCursor
                ' Reloads every time because EsProveedor may have changed since the last load.
                CreateDataTableENTIDADES(True)
                Cursor.Current = Cursors.Default
                GridLookUpEditENTIDAD.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the entity handler: index 0 hides the lookup and index 1 reloads and shows
    ''' it.
    ''' </summary>
    Private Sub RadioGroupVIAJANTES_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupVIAJANTES.SelectedIndexChanged
        Select Case RadioGroupVIAJANTES.SelectedIndex
            Case 0
                GridLookUpEditVIAJANTES.Visible = False
            Case 1
                Cursor.Current = Cursors.WaitCursor
                CreateDataTableVIAJANTES(True)
                Cursor.Current = Cursors.Default
                GridLookUpEditVIAJANTES.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Aceptar validates the dates, rebuilds the subtitle piece by piece, writes txtSubtitulo,
    ''' txtFiltro and txtSaldo, and then generates the report. The form closes only if generation
    ''' does not return False.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim blSQL As Boolean = True
        ' Never assigned after this line, so txtFiltro always receives an empty string.
        Dim sFILTRO As String = ""
        Dim campo_Fecha As String
        Dim ID_Viajante As Integer
        Dim TIPO_ENTIDAD As String

        ' Buttons are matched by caption, so renaming "Aceptar" or "Cancelar" in the designer
        ' silently turns that button into a no-op.
        Select Case e.Button.Caption
            Case "Aceptar"

                ' Dates are checked only while the panel is visible. Otherwise the texts go to the
                ' report unchecked.
                If PANEL_FECHAS.Visible = True Then
                    If txtDesde.Text = "" Then
                        XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtDesde.Select()
                        Exit Sub
                    ElseIf txtHasta.Text = "" Then
                        XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtHasta.Select()
                        Exit Sub
                    ElseIf CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
                        XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtDesde.Select()
                        Exit Sub
                    End If
                End If

                ' The shared flag is set again from the current choice. Index 2 leaves it
                ' unchanged.
                Select Case RadioGroupTIPO.SelectedIndex
                    Case 0
                        USR_VariablesGlobalesProyecto.EsProveedor = True
                        TIPO_ENTIDAD = "Entidades Proveedores ;"
                    Case 1
                        USR_VariablesGlobalesProyecto.EsProveedor = False
                        TIPO_ENTIDAD = "Entidades Clientes ;"
                    ' With index 2 the flag keeps its last value. After Load with no TIPO change
                    ' it is True, so the salesperson part is left out and ID_Viajante becomes 0.
                    Case 2
                        TIPO_ENTIDAD = "Entidades Clientes y Proveedores ;"
                End Select

                If RadioGroupENTIDAD.SelectedIndex = 0 Then
                    TIPO_ENTIDAD = TIPO_ENTIDAD & "Todas las entidades ;"
                Else
                    ' The entity's display text is resolved through DEVOLUCION_PRIMARIA against
                    ' "VISTA ENTIDADES", not taken straight from the lookup.
                    TIPO_ENTIDAD = TIPO_ENTIDAD & "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", GridLookUpEditENTIDAD.Text, True) & " ;"
                End If

                ' The salesperson part of the subtitle is added only for customers.
                If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                    If RadioGroupVIAJANTES.SelectedIndex = 0 Then
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Todas los viajantes ;"
                    Else
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Viajante: " & GridLookUpEditVIAJANTES.Text & " ;"
                    End If
                End If

                ' The mode index also sets the one-letter code in txtSaldo: 0 gives A, 1 gives D
                ' and 2 gives T.
                Select Case RadioGroupModo.SelectedIndex
                    Case 0
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Saldo Acreedor ;"
                        txtSaldo.Text = "A"
                    Case 1
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Saldo Deudor ;"
                        txtSaldo.Text = "D"
                    Case 2
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Saldo Deudor y Acreedor ;"
                        txtSaldo.Text = "T"
                End Select

                ' Only the subtitle is built here. The same index is passed unchanged to the
                ' report call below.
                Select Case RadioGroupNEGRO.SelectedIndex
                    Case 0
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Comprobantes ;"
                    Case 1
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Mov.Internos ;"
                    Case 2
                        TIPO_ENTIDAD = TIPO_ENTIDAD & "Todos los Compr. ;"
                End Select

                ' The chosen column name goes to the report as the date field. Index 0 filters on
                ' FECHA_COMPROBANTE and any other index on FECHA_VENCIMIENTO.
                If RadioGroupFECHA.SelectedIndex = 0 Then
                    campo_Fecha = "FECHA_COMPROBANTE"
                    TIPO_ENTIDAD = TIPO_ENTIDAD & "F.Comp.: " & txtDesde.Text & " al " & txtHasta.Text & " ;"
                Else
                    campo_Fecha = "FECHA_VENCIMIENTO"
                    TIPO_ENTIDAD = TIPO_ENTIDAD & "F.Venc.: " & txtDesde.Text & " al " & txtHasta.Text & " ;"
                End If

                'Mostramos en el Label el Subtitulo
                TIPO_ENTIDAD = "(" & TIPO_ENTIDAD & ")"
                ' For example, suppliers, all entities, mode 2, document type 0 and date index 0
                ' produce "(Entidades Proveedores ;Todas las entidades ;Saldo Deudor y Acreedor
                ' ;Comprobantes ;F.Comp.: ... al ... ;)".
                txtSubtitulo.Text = TIPO_ENTIDAD
                txtFiltro.Text = sFILTRO

                ' 0 is passed whenever no single salesperson applies: for suppliers or for all
                ' salespeople.
                If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                    ID_Viajante = 0
                ElseIf RadioGroupVIAJANTES.SelectedIndex = 0 Then
                    ID_Viajante = 0
                Else
                    ' EditValue is converted to Integer implicitly, so the lookup must hold a
                    ' numeric ID_VIAJANTE value.
                    ID_Viajante = GridLookUpEditVIAJANTES.EditValue
                End If

                ' The mode and document-type indexes are passed as raw numbers, so the item order
                ' of RadioGroupModo and RadioGroupNEGRO must not change. Entity 0 stands for all
                ' entities, and the boolean is True only for suppliers.
                If RadioGroupENTIDAD.SelectedIndex = 0 Then
                    ' On a False result the method leaves the form open and mbCancelar unset, so
                    ' the user can change the filters and try again.
                    If SIS_FuncionesCtaCte.GENERAR_RPT_SALDOS_ENTIDADES(0, campo_Fecha, txtDesde.Text, txtHasta.Text, IIf(RadioGroupTIPO.SelectedIndex = 0, True, False), RadioGroupModo.SelectedIndex, ID_Viajante, RadioGroupNEGRO.SelectedIndex) = False Then Exit Sub
                Else
                    If SIS_FuncionesCtaCte.GENERAR_RPT_SALDOS_ENTIDADES(GridLookUpEditENTIDAD.EditValue, campo_Fecha, txtDesde.Text, txtHasta.Text, IIf(RadioGroupTIPO.SelectedIndex = 0, True, False), RadioGroupModo.SelectedIndex, ID_Viajante, RadioGroupNEGRO.SelectedIndex) = False Then Exit Sub
                End If

                ' The shared flag records which button closed the form: False after the report is
                ' generated, True on cancel.
                USR_VariablesGlobalesProyecto.mbCancelar = False
                Me.Close()

            Case "Cancelar"
                ' Set before closing so the caller can tell a cancel from a generated report.
                USR_VariablesGlobalesProyecto.mbCancelar = True
                Me.Close()

        End Select

    End Sub
End Class
