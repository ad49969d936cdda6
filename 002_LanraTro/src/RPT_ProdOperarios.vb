' Collects the filter for an operator productivity report: all operators, or one picked from a
' lookup, plus a range of delivery dates. On load, the lookup is filled and both dates are set to
' the server date. GUARDAR checks the inputs, writes a selection formula into txtFiltro and a
' readable subtitle into txtSubtitulo, then closes with mbCancelar False. CERRAR closes with
' mbCancelar True. Both set m_cancelar before Close so that FormClosing lets the close go through.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Public Class RPT_ProdOperarios

    ''' <summary>
    ''' Holds the operator rows that CARGAR_COMBOBOX loads from "VISTA OPERARIOS" for
    ''' GridLookUpEditOPERARIOS.
    ''' </summary>
    Dim tblOperarios As DataTable = New DataTable("OPERARIOS")

    Private Campos() As String

    ''' <summary>
    ''' Becomes True only in CERRAR and GUARDAR, and FormClosing reads it to let their Close calls
    ''' pass.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub RPT_ProdOperarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing
        ' Every user close is blocked unless CERRAR or GUARDAR set m_cancelar first, so the title-bar
        ' close button and Alt+F4 do nothing.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            mbCancelar = True
        End If
    End Sub

    ''' <summary>
    ''' F12 and F11 do the same as the two BOTONERA buttons whose captions name these keys.
    ''' </summary>
    Private Sub RPT_ProdOperarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub RPT_ProdOperarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Creamos los DataTables que utilizaremos para las busquedas
        CreateDataTableOperarios(False)
        ' Preselects the operator whose ID_OPERARIO is "1", if that row exists.
        GridLookUpEditOPERARIOS.EditValue = "1"


        ' Moving to index 1 and then to 0 raises SelectedIndexChanged even when the index already
        ' starts at 0. The first change reloads and shows the lookup, and the second hides it.
        RadioGroup1.SelectedIndex = 1
        RadioGroup1.SelectedIndex = 0
        RadioGroup1.Select()

        Dim Funciones As KRN_FuncionesGenerales.FuncionesGenerales
        Funciones = New KRN_FuncionesGenerales.FuncionesGenerales
        ' Both dates start as the same server date, so the default range covers a single day.
        txtDesde.DateTime = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
        txtHasta.DateTime = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
        Funciones = Nothing

    End Sub

    Function CreateDataTableOperarios(Refrescar As Boolean) As DataTable

        Return CARGAR_COMBOBOX(tblOperarios, GridLookUpEditOPERARIOS, "VISTA OPERARIOS", "ID_OPERARIO", "OPERARIO_COMPLETO", "Operario", False, Refrescar)

    End Function

    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged

        ' Index 0 means all operators, so the lookup is hidden.
        If RadioGroup1.SelectedIndex = 0 Then
            GridLookUpEditOPERARIOS.Visible = False
        Else
            ' Reloads from the database each time, so operators added since the form opened also
            ' appear.
            CreateDataTableOperarios(True)
            GridLookUpEditOPERARIOS.Visible = True
            GridLookUpEditOPERARIOS.Select()
        End If

    End Sub

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        'y finalmente, su manejador del evento 

        Dim Button As String = e.Button.Caption

        ' The match is on the exact caption text, so a renamed button would do nothing.
        Select Case Button
            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
        End Select

    End Sub

    Private Sub CERRAR()

        ' Both flags are set before Close because FormClosing reads m_cancelar while the close is
        ' in progress.
        mbCancelar = True
        m_cancelar = True
        Me.Close()    'Se cierra el formulario

    End Sub

    Private Sub GUARDAR()

        Dim Desde As String
        Dim Hasta As String
        Dim mes_desde As String
        Dim dia_desde As String
        Dim mes_hasta As String
        Dim dia_hasta As String
        Dim SeFiltoOperario As Boolean = False
        Dim FILTROS_R As String
        Dim SUBTITULO_R As String

        If RadioGroup1.SelectedIndex = 0 Then
            ' Matches every row with a non-zero ID, which gives the date clause a term to join
            ' with "and".
            FILTROS_R = "{VISTA_RPT_PRODUCTIVIDAD_OPERARIOS.ID_OPERARIO} <> 0 "
            SUBTITULO_R = "Sin Filtrar"
        Else
            If GridLookUpEditOPERARIOS.EditValue Is Nothing OrElse IsDBNull(GridLookUpEditOPERARIOS.EditValue) OrElse GridLookUpEditOPERARIOS.EditValue.ToString = "" Then
                XtraMessageBox.Show("Debe seleccionar un operario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridLookUpEditOPERARIOS.Select()
                Exit Sub
            End If
            ' The ID is joined in as it is, so an EditValue of 7 gives "... ID_OPERARIO} = 7".
            FILTROS_R = "{VISTA_RPT_PRODUCTIVIDAD_OPERARIOS.ID_OPERARIO} = " & GridLookUpEditOPERARIOS.EditValue
            SeFiltoOperario = True
            SUBTITULO_R = "Operario: " & GridLookUpEditOPERARIOS.Text & ";"
        End If

        If txtDesde.Text = "" Then
            XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDesde.Select()
            Exit Sub
        End If

        If txtHasta.Text = "" Then
            XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtHasta.Select()
            Exit Sub
        End If

        ' CDate reads the text with the current culture, the same way the Date(...) parts are read
        ' below.
        If CDate(txtHasta.Text) < CDate(txtDesde.Text) Then
            XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDesde.Select()
            Exit Sub
        End If

        'Cargamos las fechas para el filtro
        Desde = CDate(txtDesde.Text).Year.ToString
        ' The parts are plain integers with no padding, so month 3 and day 5 produce Date(year,3,5
        ' ) in the formula.
        mes_desde = CDate(txtDesde.Text).Month.ToString
        dia_desde = CDate(txtDesde.Text).Day.ToString
        Hasta = CDate(txtHasta.Text).Year.ToString
        mes_hasta = CDate(txtHasta.Text).Month.ToString
        dia_hasta = CDate(txtHasta.Text).Day.ToString

        'Filtro de Rango de Fechas
        FILTROS_R = FILTROS_R & " and {VISTA_RPT_PRODUCTIVIDAD_OPERARIOS.FECHA_ENTREGA} in Date(" & Desde & "," & mes_desde & "," & dia_desde & " ) to Date(" & Hasta & "," & mes_hasta & "," & dia_hasta & ") "

        'Mostramos el filtro por subtitulo
        txtFiltro.Text = FILTROS_R

        ' For example, the all-operators case gives "(Sin Filtrar), ( Fecha Entrega OT <desde>
        ' hasta <hasta>)".
        SUBTITULO_R = "(" & SUBTITULO_R & ")"

        SUBTITULO_R = SUBTITULO_R & ", ( Fecha Entrega OT " & txtDesde.Text & " hasta " & txtHasta.Text & ")"

        txtSubtitulo.Text = SUBTITULO_R

        'Retornamos true para cerrar el form que tiene este control
        m_cancelar = True
        ' False tells the caller that the filter was accepted, which is the opposite of CERRAR.
        mbCancelar = False
        Me.Close()    'Se cierra el formulario

    End Sub


End Class
