''' <summary>
''' Dialog that collects filters for a current-account balance report, has SIS_FuncionesCtaCte
''' generate it for the active user, and hands the outcome back through shared globals. The type
''' radio sets USR_VariablesGlobalesProyecto.EsProveedor, which CreateDataTableENTIDADES reads to
''' choose the supplier or customer view for the entity lookup. GUARDAR clears the user's previous
''' [RPT CTACTE] rows, triggers generation and writes a readable subtitle to txtSubtitulo, while
''' CERRAR writes "?" instead. Both set m_cancelar before closing, which FormClosing needs to let
''' the close through, and mbCancelar tells the caller whether a report was produced.
''' </summary>
Public Class RPT_FiltroEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Backing table for the entity lookup; the same instance is passed to every reload, whichever
    ''' view is chosen.
    ''' </summary>
    Private tbl As New DataTable("ENTIDADES")
    ''' <summary>
    ''' Set only by CERRAR and GUARDAR, just before Close; while False, FormClosing vetoes user
    ''' closes.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Devuelve Tabla Tipo Entidades : id_entidad, entidad_completa
    ''' </summary>
    ''' <param name="Refrescar"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable

        ' The view follows the shared EsProveedor flag, so callers must set that flag before
        ' reloading; Refrescar is passed through unchanged.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            CreateDataTableENTIDADES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        Else
            CreateDataTableENTIDADES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tbl, GridLookUpEditENTIDAD, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidad", False, Refrescar)
        End If

    End Function

    ''' <summary>
    ''' A user close is vetoed unless m_cancelar is set, so only CERRAR and GUARDAR can close this
    ''' window; the form also has no control box.
    ''' </summary>
    Private Sub RPT_FiltroEntidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf Not m_cancelar Then
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If
    End Sub

    Private Sub RPT_FiltroEntidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub RPT_FiltroEntidades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Index 2 is the both-balances mode, which GUARDAR labels "Saldo Deudor y Acreedor".
        Me.RadioGroupModo.SelectedIndex = 2
        Me.CreateDataTableENTIDADES(False)

        ' The first load used whatever EsProveedor held when the form opened; forcing it here and
        ' reloading with refresh makes the lookup always open on the supplier list.
        USR_VariablesGlobalesProyecto.EsProveedor = True

        Cursor.Current = Cursors.WaitCursor
        Me.CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default

        ' Preselects the entity whose ID is 1.
        Me.GridLookUpEditENTIDAD.EditValue = 1
        Me.GridLookUpEditENTIDAD.Select()

    End Sub

    Private Sub RadioGroupTIPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupTIPO.SelectedIndexChanged
        ' An index other than 0 or 1 leaves the flag as it was but still reloads the lookup.
        Select Case Me.RadioGroupTIPO.SelectedIndex
            Case 0
                USR_VariablesGlobalesProyecto.EsProveedor = True
            Case 1
                USR_VariablesGlobalesProyecto.EsProveedor = False
        End Select

        Cursor.Current = Cursors.WaitCursor
        Me.CreateDataTableENTIDADES(True)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub RadioGroupENTIDAD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupENTIDAD.SelectedIndexChanged
        Select Case Me.RadioGroupENTIDAD.SelectedIndex
            Case 0
                Me.GridLookUpEditENTIDAD.Visible = False

            Case 1
                Me.GridLookUpEditENTIDAD.Visible = True
                ' Choosing a single entity resets the type to supplier; only if the index actually
                ' changes does RadioGroupTIPO's handler fire and reload the lookup.
                Me.RadioGroupTIPO.SelectedIndex = 0
        End Select
    End Sub


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is by caption text, so renaming a button's caption silently disconnects it.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub


    Private Sub CERRAR()
        ' "?" in the subtitle plus mbCancelar True is how the caller learns the dialog was
        ' dismissed.
        Me.txtSubtitulo.Text = "?"
        USR_VariablesGlobalesProyecto.mbCancelar = True
        m_cancelar = True
        Me.Close()

    End Sub
    Private Sub GUARDAR()
        Dim ssUSUARIO, sSubTitulo As String

        ' Re-syncs the shared flag with the type radio, because the detailed branch below reads
        ' the flag rather than the radio.
        If Me.RadioGroupTIPO.SelectedIndex = 0 Then
            USR_VariablesGlobalesProyecto.EsProveedor = True
            sSubTitulo = "Entidades Proveedores ;"
        Else
            USR_VariablesGlobalesProyecto.EsProveedor = False
            sSubTitulo = "Entidades Clientes ;"
        End If

        Select Case Me.RadioGroupModo.SelectedIndex
            Case 0 'SALDO ACREEDOR
                sSubTitulo &= "Saldo Acreedor ;"
            Case 1 'SALDO DEUDORES
                sSubTitulo &= "Saldo Deudor ;"
            Case 2 'TODOS
                sSubTitulo &= "Saldo Deudor y Acreedor ;"
        End Select

        ' Looks up the active user in USUARIOS; the result scopes the delete below to that user's
        ' report rows.
        ssUSUARIO = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        'Borrar los datos de RPT CTACTE
        If Not USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & ssUSUARIO) Then
            ' On a failed delete the form stays open with m_cancelar unchanged, so the user can
            ' retry or exit with F12.
            Exit Sub
        End If

        If Me.RadioGroupDETALLE.SelectedIndex = 0 Then 'RESUMIDO
            sSubTitulo &= "Resumido ;"
            If Me.RadioGroupENTIDAD.SelectedIndex = 0 Then 'TODAS LAS ENTIDADES
                ' Entity "0" means all entities; the mode radio's index is passed through as the
                ' balance mode.
                SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_TODOS("0", Me.RadioGroupModo.SelectedIndex)
                sSubTitulo &= "Todas las entidades ;"
            Else
                SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_TODOS(Me.GridLookUpEditENTIDAD.EditValue, Me.RadioGroupModo.SelectedIndex)
                sSubTitulo &= "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", Me.GridLookUpEditENTIDAD.Text, True) & " ;"
            End If
        Else 'DETALLADO
            sSubTitulo &= "Detallado ;"
            If USR_VariablesGlobalesProyecto.EsProveedor Then 'PROVEEDOR
                If Me.RadioGroupENTIDAD.SelectedIndex = 0 Then 'TODAS LAS ENTIDADES
                    SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE("0", "01/01/2000", "01/01/2050", Me.RadioGroupModo.SelectedIndex)
                    sSubTitulo &= "Todas las entidades ;"
                Else
                    ' The ID passed is the one returned by a query that also requires
                    ' TIPO_ENTIDAD='Proveedor'; no period is offered, so a fixed date range from
                    ' the two literals is always used.
                    SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD,TIPO_ENTIDAD from [ENTIDADES] where TIPO_ENTIDAD='Proveedor' AND ID_ENTIDAD=" & Me.GridLookUpEditENTIDAD.EditValue, "ID_ENTIDAD"), "01/01/2000", "01/01/2050", Me.RadioGroupModo.SelectedIndex)
                    sSubTitulo &= "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", Me.GridLookUpEditENTIDAD.Text, True) & " ;"
                End If
            Else 'CLIENTE
                If Me.RadioGroupENTIDAD.SelectedIndex = 0 Then 'TODAS LAS ENTIDADES
                    SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE("0", "01/01/2000", "01/01/2050", Me.RadioGroupModo.SelectedIndex)
                    sSubTitulo &= "Todas las entidades ;"
                Else
                    ' Same as the supplier branch, but the query requires TIPO_ENTIDAD='Cliente'.
                    SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD,TIPO_ENTIDAD from [ENTIDADES] where TIPO_ENTIDAD='Cliente' AND ID_ENTIDAD=" & Me.GridLookUpEditENTIDAD.EditValue, "ID_ENTIDAD"), "01/01/2000", "01/01/2050", Me.RadioGroupModo.SelectedIndex)
                    sSubTitulo &= "Entidad: " & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ENTIDAD_COMPLETA", "ENTIDAD", Me.GridLookUpEditENTIDAD.Text, True) & " ;"
                End If
            End If
        End If

        ' For example, customers, mode 0, summary and all entities give "(Entidades Clientes
        ' ;Saldo Acreedor ;Resumido ;Todas las entidades ;)".
        sSubTitulo = "(" & sSubTitulo & ")"
        Me.txtSubtitulo.Text = sSubTitulo
        ' mbCancelar False signals success to the caller; m_cancelar True lets FormClosing allow
        ' the close.
        USR_VariablesGlobalesProyecto.mbCancelar = False
        m_cancelar = True
        Me.Close()

    End Sub
End Class
