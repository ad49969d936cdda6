Imports KRN_INI
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MySql.Data
Imports NUnrar

Public Class ReportesInformes
    ''' <summary>
    ''' Gate for FormClosing: it stays False so that closes started by the user are cancelled. Only
    ''' CERRAR sets it True, just before it closes the form.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Holds one raw ini entry for each filter slot from 0 to 10, which is 11 elements. Each entry
    ''' is a ';'-separated list: the first field is the label and the second is the editor type. The
    ''' value ';;' marks an unused slot.
    ''' </summary>
    Dim Parametros(10) As String
    Dim TituloReporte As String
    Dim SubTituloReporte As String
    ''' <summary>
    ''' Holds the editor created for each slot. It is kept as Object, so its members are late bound
    ''' and resolved at run time, and a misspelled member fails only when that line runs. Only slots
    ''' 0 to 10 are ever filled.
    ''' </summary>
    Dim Controles(15) As Object

    ''' <summary>
    ''' Holds the lookup data for each slot and is filled only for "T" editors. It uses the same
    ''' indexing as Controles.
    ''' </summary>
    Dim tbl(15) As DataTable


    Private Sub CARGAR_LISTA_REPORTES()

        Me.Lista.Items.Clear()
        Try
            Dim archivos As Object = My.Computer.FileSystem.GetFiles(USR_VariablesGlobalesProyecto.PathRPT, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.ini")
            ' Only the top level of the folder is scanned, so ini files in subfolders never reach
            ' the list. A name like "Compras - ResumenCompras" is listed when the combo reads
            ' "Compras".
            For Each mi_archivo As String In My.Computer.FileSystem.GetFiles(USR_VariablesGlobalesProyecto.PathRPT, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
                If ComboBoxEditTP.Text = "(Todos)" Then
                    Lista.Items.Add(System.IO.Path.GetFileNameWithoutExtension(mi_archivo))
                Else
                    If System.IO.Path.GetFileNameWithoutExtension(mi_archivo).StartsWith(ComboBoxEditTP.Text) Then
                        Lista.Items.Add(System.IO.Path.GetFileNameWithoutExtension(mi_archivo))
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox("No se realizó la operación por: " & ex.Message)
        End Try
        ' Starts with nothing selected, so a report's filters are built only after the user clicks
        ' an entry.
        Lista.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Changing the category clears the previous report's filters before listing. This way no
    ''' editor from a report outside the new list stays on screen.
    ''' </summary>
    Private Sub ComboBoxEditTP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEditTP.SelectedIndexChanged
        BORRAR_FILTROS()
        CARGAR_LISTA_REPORTES()
    End Sub

    ''' <summary>
    ''' Reads the title, the subtitle and the eleven Param keys from PathRPT &amp; report name &amp;
    ''' ".ini", so PathRPT must end with a path separator. A missing key yields ';;'.
    ''' COMPONER_FILTROS skips that value because its label is empty, and EMITIR treats it as the
    ''' end of the parameter list.
    ''' </summary>
    Private Sub LEER_INI()
        Dim iniFile As Object = New ArchivosIni(USR_VariablesGlobalesProyecto.PathRPT & Me.Lista.Text & ".ini")
        Parametros(0) = iniFile.GetString("Parametros", "Param0", ";;")
        Parametros(1) = iniFile.GetString("Parametros", "Param1", ";;")
        Parametros(2) = iniFile.GetString("Parametros", "Param2", ";;")
        Parametros(3) = iniFile.GetString("Parametros", "Param3", ";;")
        Parametros(4) = iniFile.GetString("Parametros", "Param4", ";;")
        Parametros(5) = iniFile.GetString("Parametros", "Param5", ";;")
        Parametros(6) = iniFile.GetString("Parametros", "Param6", ";;")
        Parametros(7) = iniFile.GetString("Parametros", "Param7", ";;")
        Parametros(8) = iniFile.GetString("Parametros", "Param8", ";;")
        Parametros(9) = iniFile.GetString("Parametros", "Param9", ";;")
        Parametros(10) = iniFile.GetString("Parametros", "Param10", ";;")
        TituloReporte = iniFile.GetString("Reporte", "Titulo", "")
        SubTituloReporte = iniFile.GetString("Reporte", "SubTitulo", "")
        iniFile = Nothing
    End Sub

    ''' <summary>
    ''' Resets the filter panel: it hides the group box, the eleven labels and each created editor,
    ''' then clears the slot references and both title boxes. The editors end up hidden and
    ''' unreferenced, but they remain in GroupControlFILTROS.Controls.
    ''' </summary>
    Private Sub BORRAR_FILTROS()
        GroupControlFILTROS.Visible = False
        For index = 0 To 10
            If Not IsNothing(Controles(index)) Then
                Controles(index).visible = False
                Controles(index) = Nothing
            End If
        Next
        Etiqueta0.Visible = False
        Etiqueta1.Visible = False
        Etiqueta2.Visible = False
        Etiqueta3.Visible = False
        Etiqueta4.Visible = False
        Etiqueta5.Visible = False
        Etiqueta6.Visible = False
        Etiqueta7.Visible = False
        Etiqueta8.Visible = False
        Etiqueta9.Visible = False
        Etiqueta10.Visible = False
        Me.txtTituloReporte.Text = ""
        Me.txtSubTituloReporte.Text = ""

    End Sub

    ''' <summary>
    ''' Builds one editor for each used slot from Parametros, which LEER_INI must have filled first.
    ''' Each entry splits on ';' into label, type and type-specific values. A non-empty label
    ''' therefore needs at least one ';', or reading Valores(1) throws. Editors are stacked at
    ''' x=150, y=60+index*26, so slot 3 sits at y=138.
    ''' </summary>
    Private Sub COMPONER_FILTROS()
        Dim v As String
        For index = 0 To 10
            v = Parametros(index)
            Dim Valores As String() = v.Split(";")
            ' Skips unused slots: ';;' splits into three empty strings, so its label is empty.
            If Valores(0) <> "" Then
                SETEAR_ETIQUETA(index, Valores(0))
                Select Case Valores(1)
                    ' Creates a text editor whose default value also sets its maximum length. For
                    ' example, 'Code;C;ABC' gives a box preset to ABC that accepts at most 3
                    ' characters, typed in upper case.
                    Case "C"
                        Controles(index) = New DevExpress.XtraEditors.TextEdit
                        Me.GroupControlFILTROS.Controls.Add(Controles(index))
                        With Controles(index)
                            .Properties.MaxLength = Len(Valores(2))
                            .text = Valores(2)
                            .location = New Point(150, 60 + index * 26)
                            .Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .Properties.CharacterCasing = CharacterCasing.Upper
                            .size = New Size(94, 20)
                        End With

                    ' An "O" entry gets its label but no editor, because a VB Case with no
                    ' statements does not fall through into the next Case.
                    Case "O"
                    Case "N"
                        ' Creates a numeric editor with a numeric mask, minimum 0, its spin button
                        ' hidden, and the ini default as its starting value.
                        Controles(index) = New DevExpress.XtraEditors.SpinEdit
                        Me.GroupControlFILTROS.Controls.Add(Controles(index))
                        With Controles(index)
                            .Properties.EditMask() = "N00"
                            .Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
                            .Properties.MaxLength() = Len(Valores(2) + 1)
                            .Properties.MinValue = 0
                            .Properties.Buttons(0).Visible = False
                            .value = Valores(2)
                            .location = New Point(150, 60 + index * 26)
                            .Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .size = New Size(94, 20)
                        End With

                    ' As with "O", an "L" entry only shows its label here and creates no editor.
                    Case "L"
                    Case "T"
                        ' Creates a lookup editor. Fields 2, 3 and 4 of the entry are passed on as
                        ' the source table, id and field names, so a "T" entry needs at least five
                        ' ';'-separated parts.
                        Controles(index) = New DevExpress.XtraEditors.GridLookUpEdit
                        ' Gives each lookup its own DataTable, named after its slot number and
                        ' kept in tbl alongside the editor.
                        tbl(index) = New DataTable(index.ToString)
                        CreateDataTable(tbl(index), Controles(index), False, Valores(2), Valores(3), Valores(4))
                        Me.GroupControlFILTROS.Controls.Add(Controles(index))
                        With Controles(index)
                            .location = New Point(150, 60 + index * 26)
                            .Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            .Properties.CharacterCasing = CharacterCasing.Upper
                            .size = New Size(455, 20)
                        End With
                    Case "F"
                        ' Creates a date editor. Its starting date is the ini default assigned
                        ' through late binding, so that text must convert to a date in the current
                        ' culture.
                        Controles(index) = New DevExpress.XtraEditors.DateEdit
                        Me.GroupControlFILTROS.Controls.Add(Controles(index))
                        With Controles(index)
                            .location = New Point(150, 60 + index * 26)
                            .Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            .size = New Size(94, 20)
                            .datetime = Valores(2)
                        End With
                End Select
                Dim Val() = (Valores(0).Split(","))
                If Val.Length - 1 > 0 Then Stop
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ignores clicks that select no item. Otherwise it rebuilds the filters for the chosen report
    ''' and shows the panel.
    ''' </summary>
    Private Sub Lista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lista.Click
        If Lista.Text = "" Then Exit Sub
        PREPARAR_SETEOS()
        GroupControlFILTROS.Visible = True
    End Sub

    ''' <summary>
    ''' Maps a slot number to its fixed label control, so numbers outside 0 to 10 change no label.
    ''' Each call also copies TituloReporte into the title box.
    ''' </summary>
    Private Sub SETEAR_ETIQUETA(ByVal Indice As Integer, ByVal Texto As String)
        Select Case Indice
            Case 0
                Etiqueta0.Text = Texto
                Etiqueta0.Visible = True
            Case 1
                Etiqueta1.Text = Texto
                Etiqueta1.Visible = True
            Case 2
                Etiqueta2.Text = Texto
                Etiqueta2.Visible = True
            Case 3
                Etiqueta3.Text = Texto
                Etiqueta3.Visible = True
            Case 4
                Etiqueta4.Text = Texto
                Etiqueta4.Visible = True
            Case 5
                Etiqueta5.Text = Texto
                Etiqueta5.Visible = True
            Case 6
                Etiqueta6.Text = Texto
                Etiqueta6.Visible = True
            Case 7
                Etiqueta7.Text = Texto
                Etiqueta7.Visible = True
            Case 8
                Etiqueta8.Text = Texto
                Etiqueta8.Visible = True
            Case 9
                Etiqueta9.Text = Texto
                Etiqueta9.Visible = True
            Case 10
                Etiqueta10.Text = Texto
                Etiqueta10.Visible = True
        End Select
        Me.txtTituloReporte.Text = TituloReporte

    End Sub

    ''' <summary>
    ''' Fills a lookup editor through CARGAR_COMBOBOX, passing on the table, id and field names
    ''' along with 'Seleccione un valor' as the empty-choice caption. The returned table is whatever
    ''' CARGAR_COMBOBOX gives back.
    ''' </summary>
    Function CreateDataTable(ByVal tbl As DataTable, ByVal Combo As DevExpress.XtraEditors.GridLookUpEdit, ByVal Refrescar As Boolean, ByVal TablaSQL As String, ByVal IdSQL As String, ByVal CampoSQL As String) As DataTable
        Dim DescripcionVacia As String = "Seleccione un valor"
        Return CARGAR_COMBOBOX(tbl, Combo, TablaSQL, IdSQL, CampoSQL, DescripcionVacia, False, Refrescar)
    End Function

    ''' <summary>
    ''' Dispatches on the caption of the pressed button, so changing a caption in the designer
    ''' disconnects that button from its action here.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Caption As String = e.Button.Caption
        Select Case Caption
            Case "Previsualizar"
                EMITIR()
            Case "(F12) Salir"
                CERRAR()
            Case "Obtener Reportes de la Nube"
                ' Clears the category, the filters and the list before the report files are
                ' downloaded and overwritten.
                ComboBoxEditTP.Text = ""
                BORRAR_FILTROS()
                Lista.Items.Clear()
                Me.Cursor = Cursors.WaitCursor
                DESCARGA_FTP_RPT_GLOBAL()
                Me.Cursor = Cursors.Default
                Threading.Thread.Sleep(2000)
                ' Extraction reads the archive from a fixed folder, so it depends on PathPRG
                ' pointing at that same folder, where the download is written. Files that already
                ' exist are overwritten.
                NUnrar.Archive.RarArchive.WriteToDirectory("C:\SistemasObrinia\LanraTro\rpt\global.rar", "C:\SistemasObrinia\LanraTro\rpt\", NUnrar.Common.ExtractOptions.Overwrite)
                Threading.Thread.Sleep(200)
                ' The list is left empty after the update, so the user must pick a category again
                ' to see the updated reports.
                DevExpress.XtraEditors.XtraMessageBox.Show("Se actualizaron los reportes solicitados.", "Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Cancels closes started by the user, such as the title-bar button or Alt+F4, unless CERRAR
    ''' set m_cancelar first. Closes for any other reason, such as application shutdown, go through
    ''' unchanged.
    ''' </summary>
    Private Sub ReportesInformes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub ReportesInformes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' This is the only code that sets m_cancelar, so both F12 and the exit button must go through
    ''' it for the form to close.
    ''' </summary>
    Private Sub CERRAR()
        Me.m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: old editors are cleared before the new ini is read, and COMPONER_FILTROS
    ''' needs the Parametros that LEER_INI has just loaded.
    ''' </summary>
    Private Sub PREPARAR_SETEOS()
        BORRAR_FILTROS()
        LEER_INI()
        Me.txtTituloReporte.Text = TituloReporte
        Me.txtSubTituloReporte.Text = SubTituloReporte
        COMPONER_FILTROS()
    End Sub

    ''' <summary>
    ''' Builds the report request on the shared Reportes form and shows it. Company parameters come
    ''' first as an '&amp;'-joined name=value string, followed by each slot's editor value. Then
    ''' comes report-specific work keyed on the list text: some reports first regenerate the current
    ''' user's rows in a work table, then set a record filter, balances and a subtitle. Title and
    ''' subtitle are appended last.
    ''' </summary>
    Private Sub EMITIR()
        If Lista.Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim Valor As String
        Dim Valores As String()
        With Reportes
            ' Sets the default report file to the one named like the list entry. Some cases below
            ' set it again.
            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & Me.Lista.Text & ".rpt"
            .RPT_FiltroSQL = ""
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & USR_VariablesGlobalesProyecto.msTituloEmpresa
            ' Stops at the first unused slot, so slots after a gap are never sent, even when their
            ' editors exist. For an "N" entry in slot 2 whose text is 12, this appends
            ' '&Param2=12'.
            For index = 0 To 10
                Valor = Parametros(index)
                Valores = Valor.Split(";")
                If Parametros(index) = ";;" Then Exit For
                Select Case Valores(1)
                    Case "N"
                        ' Applies CInt to the editor text, so an empty or non-numeric value throws
                        ' here.
                        .RPT_Parametros &= "&Param" & index & "=" & CInt(Controles(index).text)
                    Case "F"
                        .RPT_Parametros &= "&Param" & index & "=" & Controles(index).text
                    Case "C"
                        .RPT_Parametros &= "&Param" & index & "=" & Controles(index).text
                    Case "L"
                        .RPT_Parametros &= "&Param" & index & "=" & Controles(index).text
                    Case "O"
                    Case "T"
                        ' Sends a lookup only when something is chosen, as two values: IDParam<n>
                        ' carries the key (EditValue) and Param<n> carries the shown text.
                        If Controles(index).text() <> "" Then
                            .RPT_Parametros &= "&IDParam" & index & "=" & Controles(index).editvalue
                            .RPT_Parametros &= "&Param" & index & "=" & Controles(index).text
                        End If
                    Case Else
                        .RPT_Parametros &= "&Param" & index & "=" & Controles(index).text
                End Select
            Next
            ' Reports that need extra work are matched by their exact list text. Any other report
            ' goes on with only the slot values gathered above.
            Select Case Lista.Text
                ' =======================================================================================================
                ' =======================================================================================================
                ' =======================================================================================================
                Case "Administracion - CtaCte Cliente"
                    ' =======================================================================================================
                    ' =======================================================================================================
                    ' =======================================================================================================
                    Dim Desde As Date, DesdeDia As String, DesdeMes As String, DesdeAnio As String
                    Dim Hasta As Date, HastaDia As String, HastaMes As String, HastaAnio As String
                    ' These account reports expect a fixed ini layout: slot 0 is the start date,
                    ' slot 1 the end date, slot 2 the entity lookup, and slot 3 a mode text where
                    ' "E" selects one entity and "T" drops the entity condition.
                    Dim FECHADESDE As String = Me.Controles(0).TEXT
                    Dim FECHAHASTA As String = Me.Controles(1).TEXT
                    Dim CLIENTE As String = Me.Controles(2).text
                    ' ===========================================================================================================================================
                    ' VALIDACION DE DATOS
                    ' ===========================================================================================================================================
                    If FECHADESDE <> "" Or FECHAHASTA <> "" Then
                        ' If exactly one of the two dates is filled, shows a warning and leaves
                        ' without building the report.
                        If FECHADESDE = "" Or FECHAHASTA = "" Then
                            XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                    ' Rejects a range whose start date falls after its end date.
                    If CDate(FECHADESDE) > CDate(FECHAHASTA) Then
                        XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    ' ===========================================================================================================================================
                    Dim USUARIO_CONECTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
                    ' VACIAMOS LA TABLA CTACTE PARA EL USUARIO CONECTADO
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop

                    ' Sets the global side flag before the generation call, which is shared with
                    ' the supplier case, where the flag is True.
                    USR_VariablesGlobalesProyecto.EsProveedor = False

                    ' GENERAMOS EL RANGO DE FECHAS SELECCIONADO AL USUARIO CONECTADO (ADEMÁS VAMOS CARGANDO EL CAMPO SALDOCTACTE)
                    If Me.Controles(3).text = "E" Then
                        ' With mode "E", generation is limited to the chosen entity by passing its
                        ' shown name. Any other mode passes True and an empty name.
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, False, Me.Controles(2).text)
                    Else
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, True, "")
                    End If

                    ' SALDOS INICIALES

                    ' ============================================================================================================================
                    Desde = CDate(FECHADESDE)
                    DesdeAnio = Desde.Year.ToString
                    DesdeMes = Desde.Month.ToString
                    DesdeDia = Desde.Day.ToString

                    ' ============================================================================================================================
                    Hasta = CDate(FECHAHASTA)
                    HastaAnio = Hasta.Year.ToString
                    HastaMes = Hasta.Month.ToString
                    HastaDia = Hasta.Day.ToString
                    ' ============================================================================================================================

                    Dim RPT_FiltroSQL As String
                    ' =========================================================================================
                    ' GENERAMOS EL FILTRO DEL REPORTE CON DATOS DEL USUARIO CONECTADO
                    ' =========================================================================================
                    RPT_FiltroSQL = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" & DesdeAnio & "," & DesdeMes & "," & DesdeDia & " ) to Date(" & HastaAnio & "," & HastaMes & "," & HastaDia & ") "


                    ' Takes the lookup's key, not its shown text, for the balance query below.
                    Dim ID_ENTIDAD_SELECCIONADO As String = Me.Controles(2).editvalue
                    Dim SaldoInicial As String

                    Me.Cursor = Cursors.WaitCursor
                    ' The opening balance is the entity's balance as of the day before the start
                    ' date, looked up by the entity's CUIT and id. A range starting on the 10th
                    ' asks for the balance up to the 9th.
                    Dim SaldoA_Desde As Double = SIS_FuncionesCtaCte.DEVOLVER_SALDO_ACTUAL_A_FECHA(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,CUIT from [ENTIDADES] where ID_ENTIDAD=" & ID_ENTIDAD_SELECCIONADO, "CUIT"), DateAdd(DateInterval.Day, -1, CDate(FECHADESDE)), ID_ENTIDAD_SELECCIONADO)
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    SaldoInicial = SaldoA_Desde.ToString("C2")
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    Me.Cursor = Cursors.Default

                    ' Sets a fixed file name here, which matches the list text that selected this
                    ' case.
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Administracion - CtaCte Cliente.rpt"
                    If Me.Controles(3).text = "T" Then
                        ' Sets the record filter so that the report reads only the current user's
                        ' rows of the work table. In any mode other than "T", it also narrows them
                        ' to one entity name.
                        .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO
                    Else
                        .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO & " and {RPT_CTACTE.ENTIDAD}='" & CLIENTE & "'"
                    End If


                    ' SALDO_INICIAL is the currency text, and CDbl reads it back, so the total
                    ' adds the two-decimal opening balance to SaldoActualCtaCte as it stands after
                    ' generation. For example, an opening balance of 100 with SaldoActualCtaCte at
                    ' 250 sends 350.00 in currency format.
                    .RPT_Parametros &= "&SALDO_INICIAL=" & SaldoInicial & "&TOTAL_SALDO=" & Format(USR_VariablesGlobalesProyecto.SaldoActualCtaCte + CDbl(SaldoInicial), "c2")

                    ' Replaces the subtitle loaded from the ini with the date range and the entity
                    ' scope.
                    SubTituloReporte = "Período desde " & Me.Controles(0).text & " hasta " & Me.Controles(1).text
                    If Me.Controles(3).text = "E" Then
                        SubTituloReporte = SubTituloReporte & " Sólo Cliente " & Me.Controles(2).text
                    Else
                        SubTituloReporte &= " (Todos los Clientes)"
                    End If

                Case "Administracion - CtaCte Proveedor"
                    Dim Desde As Date, DesdeDia As String, DesdeMes As String, DesdeAnio As String
                    Dim Hasta As Date, HastaDia As String, HastaMes As String, HastaAnio As String
                    Dim FECHADESDE As String = Me.Controles(0).TEXT
                    Dim FECHAHASTA As String = Me.Controles(1).TEXT
                    Dim CLIENTE As String = Me.Controles(2).text
                    ' ===========================================================================================================================================
                    ' VALIDACION DE DATOS
                    ' ===========================================================================================================================================
                    If FECHADESDE <> "" Or FECHAHASTA <> "" Then
                        If FECHADESDE = "" Or FECHAHASTA = "" Then
                            XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                    If CDate(FECHADESDE) > CDate(FECHAHASTA) Then
                        XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    ' ===========================================================================================================================================
                    Dim USUARIO_CONECTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
                    ' VACIAMOS LA TABLA CTACTE PARA EL USUARIO CONECTADO
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop

                    ' Runs the same work-table steps as the client case, but with the side flag
                    ' set for suppliers.
                    USR_VariablesGlobalesProyecto.EsProveedor = True

                    ' GENERAMOS EL RANGO DE FECHAS SELECCIONADO AL USUARIO CONECTADO (ADEMÁS VAMOS CARGANDO EL CAMPO SALDOCTACTE)
                    If Me.Controles(3).text = "E" Then
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, False, Me.Controles(2).text)
                    Else
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, True, "")
                    End If

                    ' SALDOS INICIALES

                    ' ============================================================================================================================
                    Desde = CDate(FECHADESDE)
                    DesdeAnio = Desde.Year.ToString
                    DesdeMes = Desde.Month.ToString
                    DesdeDia = Desde.Day.ToString

                    ' ============================================================================================================================
                    Hasta = CDate(FECHAHASTA)
                    HastaAnio = Hasta.Year.ToString
                    HastaMes = Hasta.Month.ToString
                    HastaDia = Hasta.Day.ToString
                    ' ============================================================================================================================


                    ' =========================================================================================
                    ' GENERAMOS EL FILTRO DEL REPORTE CON DATOS DEL USUARIO CONECTADO
                    ' =========================================================================================

                    Dim RPT_FiltroSQL As String
                    RPT_FiltroSQL = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" & DesdeAnio & "," & DesdeMes & "," & DesdeDia & " ) to Date(" & HastaAnio & "," & HastaMes & "," & HastaDia & ") "

                    Dim ID_ENTIDAD_SELECCIONADO As String = Me.Controles(2).editvalue
                    Dim SaldoInicial As String
                    Me.Cursor = Cursors.WaitCursor
                    ' Computes the opening balance as in the client case: as of the day before the
                    ' start date, for the selected supplier's key.
                    Dim SaldoA_Desde As Double = SIS_FuncionesCtaCte.DEVOLVER_SALDO_ACTUAL_A_FECHA(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,CUIT from [ENTIDADES] where ID_ENTIDAD=" & ID_ENTIDAD_SELECCIONADO, "CUIT"), DateAdd(DateInterval.Day, -1, CDate(FECHADESDE)), ID_ENTIDAD_SELECCIONADO)
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    SaldoInicial = SaldoA_Desde.ToString("C2")
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    Me.Cursor = Cursors.Default

                    ' =========================================================================================
                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Administracion - CtaCte Proveedor.rpt"
                    ' Builds the record filter the same way as the client case: always by user,
                    ' plus the entity name unless the mode is "T".
                    If Me.Controles(3).text = "T" Then
                        .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO
                    Else
                        .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO & " and {RPT_CTACTE.ENTIDAD}='" & CLIENTE & "'"
                    End If

                    Dim CALCULADOR As Double
                    ' For suppliers, the accumulated balance is negated before the opening one is
                    ' added. SaldoActualCtaCte 200 with an opening of 50 gives -200 + 50 = -150.
                    CALCULADOR = USR_VariablesGlobalesProyecto.SaldoActualCtaCte * -1 + CDbl(SaldoInicial)


                    .RPT_Parametros &= "&SALDO_INICIAL=" & SaldoInicial & "&TOTAL_SALDO=" & Format(CALCULADOR, "c2")
                    ' =========================================================================================
                    SubTituloReporte = "Período desde " & Me.Controles(0).text & " hasta " & Me.Controles(1).text
                    If Me.Controles(3).text = "E" Then
                        SubTituloReporte = SubTituloReporte & " Sólo Proveedor " & Me.Controles(2).text
                    Else
                        SubTituloReporte = SubTituloReporte & " (Todos los Proveedores)"
                    End If

                Case "Administracion - CtaCte Cliente Res", "Administracion - CtaCte Proveedor Res"
                    ' =============================================================================================================================================
                    ' =============================================================================================================================================
                    ' =============================================================================================================================================
                    Dim Desde As Date, DesdeDia As String, DesdeMes As String, DesdeAnio As String
                    Dim Hasta As Date, HastaDia As String, HastaMes As String, HastaAnio As String
                    Dim FECHADESDE As String = Me.Controles(0).TEXT
                    Dim FECHAHASTA As String = Me.Controles(1).TEXT
                    Dim CLIENTE As String = Me.Controles(2).text
                    ' ===========================================================================================================================================
                    ' VALIDACION DE DATOS
                    ' ===========================================================================================================================================
                    If FECHADESDE <> "" Or FECHAHASTA <> "" Then
                        If FECHADESDE = "" Or FECHAHASTA = "" Then
                            XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                    If CDate(FECHADESDE) > CDate(FECHAHASTA) Then
                        XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    ' ===========================================================================================================================================
                    Dim USUARIO_CONECTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
                    ' VACIAMOS LA TABLA CTACTE PARA EL USUARIO CONECTADO
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop

                    ' One case serves both summary reports, and the side is chosen by whether the
                    ' list text contains 'Proveedor'.
                    If Lista.Text.Contains("Proveedor") Then
                        USR_VariablesGlobalesProyecto.EsProveedor = True
                    Else
                        USR_VariablesGlobalesProyecto.EsProveedor = False
                    End If

                    ' Resets the global ComprobanteAnterior to "?" before each summary generation.
                    USR_VariablesGlobalesProyecto.ComprobanteAnterior = "?"

                    ' GENERAMOS EL RANGO DE FECHAS SELECCIONADO AL USUARIO CONECTADO (ADEMÁS VAMOS CARGANDO EL CAMPO SALDOCTACTE)
                    If Me.Controles(3).text = "E" Then
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, False, Me.Controles(2).text)
                    Else
                        SIS_FuncionesCtaCte.GENERAR_RPT_CTACTE_CON_ITEMS_TODOS(FECHADESDE, FECHAHASTA, True, "")
                    End If


                    ' After generation, removes the current user's rows whose CONCEPTO carries the
                    ' no-vouchers message, leaving only movement rows for the summary.
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT CTACTE] where CONCEPTO='No hay comprobantes en este rango de fechas.' and ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop

                    ' SALDOS INICIALES
                    Dim SaldoInicial As String

                    ' ============================================================================================================================
                    Desde = CDate(FECHADESDE)
                    DesdeAnio = Desde.Year.ToString
                    DesdeMes = Desde.Month.ToString
                    DesdeDia = Desde.Day.ToString

                    ' ============================================================================================================================
                    Hasta = CDate(FECHAHASTA)
                    HastaAnio = Hasta.Year.ToString
                    HastaMes = Hasta.Month.ToString
                    HastaDia = Hasta.Day.ToString
                    ' ============================================================================================================================

                    ' =========================================================================================
                    ' GENERAMOS EL FILTRO DEL REPORTE CON DATOS DEL USUARIO CONECTADO
                    ' =========================================================================================
                    Dim RPT_FiltroSQL As String
                    RPT_FiltroSQL = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" & DesdeAnio & "," & DesdeMes & "," & DesdeDia & " ) to Date(" & HastaAnio & "," & HastaMes & "," & HastaDia & ") "


                    Dim ID_ENTIDAD_SELECCIONADO As String = Me.Controles(2).editvalue

                    Me.Cursor = Cursors.WaitCursor
                    Dim SaldoA_Desde As Double = SIS_FuncionesCtaCte.DEVOLVER_SALDO_ACTUAL_A_FECHA(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,CUIT from [ENTIDADES] where ID_ENTIDAD=" & ID_ENTIDAD_SELECCIONADO, "CUIT"), DateAdd(DateInterval.Day, -1, CDate(FECHADESDE)), ID_ENTIDAD_SELECCIONADO)
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    SaldoInicial = SaldoA_Desde.ToString("C2")
                    ' ============================================================================================================================================================
                    ' ============================================================================================================================================================
                    Me.Cursor = Cursors.Default

                    With Reportes
                        ' Chooses the report file from the side flag, which was set from the list
                        ' text above.
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Administracion - CtaCte Proveedor Res.rpt"
                        Else
                            .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Administracion - CtaCte Cliente Res.rpt"
                        End If

                        ' Applies the same filter rule as the detail reports: user always, entity
                        ' name unless the mode is "T".
                        If Me.Controles(3).text = "T" Then
                            .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO
                        Else
                            .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & USUARIO_CONECTADO & " and {RPT_CTACTE.ENTIDAD}='" & CLIENTE & "'"
                        End If
                        ' Computes the total as in the client detail report, for either side.
                        .RPT_Parametros &= "&SALDO_INICIAL=" & SaldoInicial & "&TOTAL_SALDO=" & Format(USR_VariablesGlobalesProyecto.SaldoActualCtaCte + CDbl(SaldoInicial), "c2")
                        SubTituloReporte = "Período desde " & Me.Controles(0).text & " hasta " & Me.Controles(1).text
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            If Me.Controles(3).text = "E" Then
                                SubTituloReporte = SubTituloReporte & " Sólo Proveedor " & Me.Controles(2).text
                            Else
                                SubTituloReporte = SubTituloReporte & " (Todos los Proveedores)"
                            End If
                        Else
                            If Me.Controles(3).text = "E" Then
                                SubTituloReporte = SubTituloReporte & " Sólo Cliente " & Me.Controles(2).text
                            Else
                                SubTituloReporte = SubTituloReporte & " (Todos los Clientes)"
                            End If
                        End If
                    End With

                Case "Administracion - Resultados"
                    ' ========================================================================================================================================
                    ' ========================================================================================================================================
                    ' ========================================================================================================================================
                    ' GENERACION DE DATOS PARA EL ANALISIS DE RESULTADOS
                    ' ========================================================================================================================================
                    Dim USUARIO_CONECTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
                    ' Clears the current user's rows from the results work table before they are
                    ' regenerated.
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT_RESULTADOS] where ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop
                    Me.Cursor = Cursors.WaitCursor
                    ' Hands the editors themselves, not their texts, to the generator: slot 2
                    ' (cost centre) first, then slots 0 and 1.
                    SIS_FuncionesCtaCte.GENERAR_RPT_RESULTADOS(Me.Controles(2), Me.Controles(0), Me.Controles(1))
                    Me.Cursor = Cursors.Default
                    ' The text "N/A" in slot 2 means no cost-centre filter. Any other text limits
                    ' the report to that CC and is added to the subtitle loaded from the ini.
                    If Me.Controles(2).TEXT <> "N/A" Then
                        .RPT_FiltroSQL = "{RPT_RESULTADOS.CC}='" & Me.Controles(2).TEXT & "'"
                        SubTituloReporte &= " Centro de Costo " & Me.Controles(2).TEXT
                    End If
                Case "Compras - ResumenCompras", "Compras - ResumenComprasDet"
                    ' ========================================================================================================================================
                    ' ========================================================================================================================================
                    ' ========================================================================================================================================
                    ' GENERACION DE DATOS PARA EL ANALISIS DE COMPRAS
                    ' ========================================================================================================================================
                    Dim USUARIO_CONECTADO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
                    ' Both purchase summaries share the RPT_FLUJO_IE work table, which is cleared
                    ' and then refilled for the current user.
                    If USR_SQL.EJECUTAR_SQL("Delete from [RPT_FLUJO_IE] where ID_USUARIO=" & USUARIO_CONECTADO) = False Then Stop

                    .RPT_FiltroSQL = "{RPT_FLUJO_IE.ID_USUARIO}=" & USUARIO_CONECTADO

                    USR_VariablesGlobalesProyecto.EsProveedor = True

                    ' Mode "T" passes 0 in place of an entity id, and "E" passes the lookup's key.
                    ' Any other mode is refused with a message before any report is shown.
                    If Me.Controles(3).text = "T" Then
                        USR_SQL.GENERAR_RPT_FLUJO_IE(Me.Controles(0).text, Me.Controles(1).text, 0)
                    ElseIf Me.Controles(3).text = "E" Then
                        USR_SQL.GENERAR_RPT_FLUJO_IE(Me.Controles(0).text, Me.Controles(1).text, Me.Controles(2).editvalue.ToString)
                    Else
                        XtraMessageBox.Show("El parámetro de selección debe ser [T] o [E]", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    ' Replaces the ini title and subtitle with ones set in code.
                    Me.TituloReporte = "Resumen de compras"
                    SubTituloReporte = "Agrupado por período desde " & Me.Controles(0).text & " hasta " & Me.Controles(1).text
                    If Me.Controles(3).text = "E" Then
                        SubTituloReporte = SubTituloReporte & " Sólo Proveedor " & Me.Controles(2).text
                    Else
                        SubTituloReporte = SubTituloReporte & " (Todos los Proveedores)"
                    End If
            End Select
            ' Appends title and subtitle after every case, so the values set inside a case are
            ' used. The title text boxes on this form are not read.
            .RPT_Parametros &= "&TITULO=" & Me.TituloReporte & "&SUBTITULO=" & Me.SubTituloReporte
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Shows the preview modally, so it finishes before Dispose runs, and the shared
            ' Reportes form is disposed after every emission.
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Downloads the report archive to rpt\global.rar under PathPRG and returns True unless
    ''' starting the download threw. The asynchronous transfer is polled with DoEvents and short
    ''' sleeps. A failure reported by the transfer after it has started does not change the result.
    ''' An exception outside the inner block shows an error box, and the function then returns its
    ''' default, False.
    ''' </summary>
    Public Function DESCARGA_FTP_RPT_GLOBAL() As Boolean

        Try
            Dim client As WebClient = New WebClient        ' CON EL OBJETO WEBCLIENT, INICIAMOS EL PROCESO DE DESCARGA DE UN ARCHIVO
            Dim Completado As Boolean = True
            Try
                ' A WebClient created just above is not busy, so this branch always runs.
                If Not client.IsBusy Then
                    ' DEBEMOS ESTABLECER LAS CREDENCIALES PARA PODER ACCEDER A LA CARPETA DESDE DONDE BAJAR EL ARCHIVO DE ACTUALIZACIONES
                    client.UseDefaultCredentials = True
                    ' Setting Credentials here replaces the default credentials selected on the
                    ' line before.
                    client.Credentials = New NetworkCredential("usuario_ftp", "<FTP_PASSWORD>")
                    client.DownloadFileAsync(New Uri("ftp://updates.example/updates/lanratro/rpt/global/global.rar"), PathPRG & "rpt\global.rar")
                    ' MIENTRAS EL PROCESO DE DESCARGA ESTA ACTIVO, QUEDAMOS A LA ESPERA DE FINALIZACION
                    Do While client.IsBusy
                        ' DoEvents lets other queued UI events, including clicks on this form, run
                        ' while the download is still in progress.
                        Application.DoEvents()      ' PARA QUE NO SE BLOQUEE LA APLICACION
                        Threading.Thread.Sleep(200) ' BREVE PAUSA PARA VER SI TERMINA LA EJECUCION O PASAMOS AL SIGUIENTE ITEM (EVITA BLOQUEO)
                    Loop
                End If
            Catch ex As System.Exception
                Completado = False
            End Try
            DESCARGA_FTP_RPT_GLOBAL = Completado
        Catch ex As System.Exception
            ' Restores the main window's cursor. This form's own cursor is reset by the caller.
            PantallaPrincipal.Cursor = Cursors.Default
            XtraMessageBox.Show("Hubo un error al descargar los reportes, inténtelo nuevamente o comuníquese con el administrador.", "Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
End Class
