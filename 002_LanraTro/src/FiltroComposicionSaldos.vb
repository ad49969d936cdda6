' Collects the options for a pending-balance report and turns them into a selection formula over
' VISTA_RPT_SALDOS plus a matching subtitle, which are written to txtFiltro and txtSubtitulo
' before the form closes. Load fills the entity lookup from the supplier or customer view, chosen
' by EsProveedor, and sets mbCancelar, which only GUARDAR clears. F11 or the Guardar button runs
' GUARDAR, and F12 or Salir runs CERRAR. GUARDAR appends its clauses in a fixed order: party type,
' optional entity, due-date limit, then the unsettled condition, with the later clauses joined by
' AND.
Imports DevExpress.XtraEditors

Public Class FiltroComposicionSaldos
    Dim mbAND As Boolean = True
    ''' <summary>
    ''' Kept across GUARDAR calls. Type cases 0 and 1 overwrite it, and every other step appends to
    ''' it.
    ''' </summary>
    Dim Filtro As String = ""

    Private Sub FiltroComposicionSaldos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12 : CERRAR()
            Case Keys.F11 : GUARDAR()
        End Select
    End Sub

    Private Sub FiltroComposicionSaldos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only GUARDAR clears it, so the title bar's close (a window manager shows one though
        ' ControlBox is False) leaves as "(F12) Salir" does.
        mbCancelar = True
        CreateDataTableENTIDADES(False)
        Cursor.Current = Cursors.WaitCursor
        CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default

        ' Preselects the value 1, so a single entity is already chosen when RadioGroupENTIDAD asks
        ' for one.
        GridLookUpEditENTIDAD.EditValue = 1
        GridLookUpEditENTIDAD.Select()

        ' Index 0 means suppliers and 1 means customers, matching the cases GUARDAR reads.
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then RadioGroupTIPO.SelectedIndex = 0 Else RadioGroupTIPO.SelectedIndex = 1
    End Sub

    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
    End Function

    Dim tbl As New DataTable("ENTIDADES")
    Private Sub RadioGroupENTIDAD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupENTIDAD.SelectedIndexChanged
        ' Index 0 means all entities, so the lookup is hidden and GUARDAR ignores it. Index 1
        ' reloads the list before showing it.
        Select Case RadioGroupENTIDAD.SelectedIndex
            Case 0 : GridLookUpEditENTIDAD.Visible = False
            Case 1
                Cursor.Current = Cursors.WaitCursor
                CreateDataTableENTIDADES(True)
                Cursor.Current = Cursors.Default

                GridLookUpEditENTIDAD.Visible = True
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim nCaption As String = e.Button.Caption
        Select Case nCaption
            Case "(F11) Guardar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        mbCancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()

        Dim Subtitulo As String = Nothing

        ' Index 2 covers both sides. It adds no type clause, does not reset Filtro and leaves
        ' EsProveedor unchanged.
        Select Case RadioGroupTIPO.SelectedIndex
            Case 0
                EsProveedor = True
                Subtitulo = "Entidades Proveedores ;"
                Filtro = "{VISTA_RPT_SALDOS.PROVEEDOR_B} = true "
            Case 1
                EsProveedor = False
                Subtitulo = "Entidades Clientes ;"
                Filtro = "{VISTA_RPT_SALDOS.PROVEEDOR_B} <> true "
            Case 2 : Subtitulo = "Entidades Clientes y Proveedores ;"
        End Select

        If RadioGroupENTIDAD.SelectedIndex = 0 Then
            Subtitulo = Subtitulo & "Todas las entidades ;"
        Else
            ' Exits before mbCancelar is cleared or any text is written, so the form stays open
            ' for another try.
            If String.IsNullOrEmpty(Convert.ToString(GridLookUpEditENTIDAD.EditValue)) Then
                XtraMessageBox.Show("Seleccione una entidad.")
                GridLookUpEditENTIDAD.Select()
                Exit Sub
            End If
            Subtitulo = Subtitulo & "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", GridLookUpEditENTIDAD.Text, True) & " ;"

            ' EditValue is concatenated as it stands, so a key of 15 gives
            ' "{VISTA_RPT_SALDOS.ID_ENTIDAD} = 15".
            Filtro &= " AND {VISTA_RPT_SALDOS.ID_ENTIDAD} = " & GridLookUpEditENTIDAD.EditValue
        End If

        If RadioGroupVENCIDO.SelectedIndex = 0 Then

            Dim fvp As New KRN_FuncionesGenerales.FuncionesGenerales

            Dim Anio As String
            ' Each date part comes from its own server-date call. Month and Day are not
            ' zero-padded, so month 3 and day 5 end the range as ",3,5)".
            Anio = CDate(FORMATO_FECHA(CStr(fvp.DEVOLVER_FECHA_SERVER(False)))).Year.ToString
            Dim Mes As String
            Mes = CDate(FORMATO_FECHA(CStr(fvp.DEVOLVER_FECHA_SERVER(False)))).Month.ToString
            Dim Dia As String
            Dia = CDate(FORMATO_FECHA(CStr(fvp.DEVOLVER_FECHA_SERVER(False)))).Day.ToString

            Filtro = Filtro & " AND {VISTA_RPT_SALDOS.FECHA_VENCIMIENTO} in Date(2010,01,01) to Date(" & Anio & "," & Mes & "," & Dia & ") "
            fvp = Nothing

            Subtitulo = Subtitulo & "Comprobantes con Fecha Vencimiento a la Fecha."
        ElseIf RadioGroupVENCIDO.SelectedIndex = 1 Then
            Subtitulo = Subtitulo & "Todos los Comprobantes Pendientes."
        Else
            Subtitulo = Subtitulo & "Comprobantes a fecha: " & txtDesde.Text

            Dim Anio As String
            ' The text goes through FORMATO_FECHA, then CDate. Text CDate cannot read throws here,
            ' before txtFiltro or txtSubtitulo is set.
            Anio = CDate(FORMATO_FECHA(txtDesde.Text)).Year.ToString
            Dim Mes As String
            Mes = CDate(FORMATO_FECHA(txtDesde.Text)).Month.ToString
            Dim Dia As String
            Dia = CDate(FORMATO_FECHA(txtDesde.Text)).Day.ToString

            Filtro = Filtro & " AND {VISTA_RPT_SALDOS.FECHA_VENCIMIENTO} in Date(2010,01,01) to Date(" & Anio & "," & Mes & "," & Dia & ") "
        End If

        ' Always appended last, so every option combination keeps only documents not marked
        ' settled.
        Filtro = Filtro & " AND {VISTA_RPT_SALDOS.SALDADO_B} <> True"

        Subtitulo = "(" & Subtitulo & ")"
        txtSubtitulo.Text = Subtitulo
        txtFiltro.Text = Filtro
        ' Cleared only after both result texts are filled. A close through CERRAR or the title bar
        ' keeps mbCancelar True.
        mbCancelar = False
        Me.Close()
    End Sub

End Class
