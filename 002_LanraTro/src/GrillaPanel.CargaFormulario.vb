Imports DevExpress.XtraEditors.Repository
Imports KRN_FuncionesGenerales


Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load Form ** OJO EL WHERE LO ENCONTRAA EN EL CODIGO DEL BUSCAR --"

    ''' <summary>
    ''' Load handler. In order, it sets the buttons by table, embeds the table's filter form, binds
    ''' the data, builds the shared cell editors, and configures columns by position for
    ''' NombreTablaGrillaPanel. A table with no matching Case keeps only the hidden key plus the
    ''' columns created on binding.
    ''' </summary>
    Private Sub GrillaPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FuncionesGenerales is created once for the whole load and serves both server-date calls:
        ' the one just below for FechaActual and the one near the end that writes the last-update
        ' label. It is released only after that second call.
        Dim FN_FG As New FuncionesGenerales
        ' The date comes from the server rather than from this computer's clock.
        Me.FechaActual = FN_FG.DEVOLVER_FECHA_SERVER(False)
        ' Cleared on every load so a value left by an earlier use of this form does not carry
        ' over.
        ValorNuevoSimple = ""
        ' Rows grow to fit their content, which lets the memo columns show several lines.
        GridView1.OptionsView.RowAutoHeight = True
        ' With this False, the view does not try to keep focus on the same row object when the
        ' data changes.
        GridView1.OptionsBehavior.KeepFocusedRowOnUpdate = False
        ' mbCargandoGrilla stays True through the license check, the button rules, the filter
        ' forms, CreateCampos and CreateDataTable, and is lowered right after the data source is
        ' assigned, so it still reads True while that assignment runs.
        mbCargandoGrilla = True

        ' The license check runs before mbPiracy is read.
        PantallaPrincipal.CONTROL_LICENCIA()
        'OK
        If mbPiracy Then
            ' Nothing later in this method sets ADD.Enabled back to True. The table rules below
            ' can only add restrictions on top of this one.
            ADD.Enabled = False

        End If


        ' Recibos and OP rows cannot be added or deleted from this screen, while PROFORMAS and
        ' Inspecciones below only lose ADD. Enabled is used here, so the buttons stay visible but
        ' greyed, whereas Movimientos hides them.
        If NombreTablaGrillaPanel = "Recibos" Or NombreTablaGrillaPanel = "OP" Then
            ' Every rule in this part of the load sets Enabled or Visible only to False, never to
            ' True. A button turned off by the license check or by an earlier rule therefore stays
            ' off, and adding a table here can only take permissions away.
            ADD.Enabled = False
            DEL.Enabled = False
        End If

        ' PROFORMAS keeps DEL enabled, so rows can still be deleted from this screen; only adding
        ' is blocked. With FiltrosGrilla on, its filter form is embedded further down as well.
        If NombreTablaGrillaPanel = "PROFORMAS" Then
            ADD.Enabled = False
        End If

        ' Inspecciones follows the PROFORMAS rule exactly: ADD is disabled and DEL keeps whatever
        ' state it already had.
        If NombreTablaGrillaPanel = "Inspecciones" Then
            ADD.Enabled = False
        End If


        'Agrego filtros a las grillas:
        If FiltrosGrilla Then
            ' The panel is made visible before the Select so each Case only has to set a height. A
            ' table with no Case below, such as Usuarios, Clientes or Bancos, shows the panel
            ' empty at whatever height it already had.
            PANEL_FILTROS.Visible = True
            Select Case NombreTablaGrillaPanel
                Case "Entidades"
                    ' 44 pixels is shared by Entidades, Presupuestos, Vencimientos OT,
                    ' Seguimientos, PROFORMAS and Inspecciones. Articulos gets 106 and Ot 79, so
                    ' those two filter forms have more room.
                    PANEL_FILTROS.Height = 44
                    ' FiltroGrillaEntidades here is the form's default instance. This panel and
                    ' any other code that names the class share one object.
                    Dim FRM_Entidad As FiltroGrillaEntidades = FiltroGrillaEntidades
                    ' TopLevel must be turned off before Parent is set. A top-level form cannot be
                    ' added as a child of a control, and the assignment would throw. The form then
                    ' fills PANEL_FILTROS, whose height was set for it just above. The same steps
                    ' repeat for every table below.
                    FRM_Entidad.TopLevel = False
                    ' Dock Fill makes the embedded form follow PANEL_FILTROS, so its size comes
                    ' from the Height set for this table and from the panel's width, not from the
                    ' form's own design size.
                    FRM_Entidad.Dock = DockStyle.Fill
                    FRM_Entidad.Parent = PANEL_FILTROS
                    ' A form with TopLevel False still starts hidden, so Show is what makes the
                    ' filter appear. Because Parent is already set, it first appears inside the
                    ' panel rather than as a separate window.
                    FRM_Entidad.Show()
                    ' Clearing the local does not close the filter form. PANEL_FILTROS still holds
                    ' it as a child control.
                    FRM_Entidad = Nothing
                    'fin: Entidades
                Case "Movimientos"
                    ' Movimientos gets no filter form. ADD and DEL are hidden again at the end of
                    ' the load for the case where FiltrosGrilla is off.
                    ADD.Visible = False
                    ' Movimientos sets no height and embeds nothing, so PANEL_FILTROS stays
                    ' visible for it, empty, at the height it already had.
                    DEL.Visible = False
                    'fin: Movimientos

                Case "Articulos"
                    ' Articulos has the tallest filter panel, 106 pixels, and otherwise repeats
                    ' the Entidades steps: TopLevel off, Dock Fill, Parent, Show.
                    PANEL_FILTROS.Height = 106
                    Dim FRM_Art As FiltroGrillaArticulos = FiltroGrillaArticulos
                    FRM_Art.TopLevel = False
                    FRM_Art.Dock = DockStyle.Fill
                    FRM_Art.Parent = PANEL_FILTROS
                    FRM_Art.Show()
                    FRM_Art = Nothing
                    'fin: Articulos


                Case "Presupuestos"
                    ' Presupuestos uses the 44-pixel panel and the same four embedding steps.
                    PANEL_FILTROS.Height = 44
                    Dim FRM_Pre As FiltroGrillaPresupuestos = FiltroGrillaPresupuestos
                    FRM_Pre.TopLevel = False
                    FRM_Pre.Dock = DockStyle.Fill
                    FRM_Pre.Parent = PANEL_FILTROS
                    FRM_Pre.Show()
                    FRM_Pre = Nothing
                    'fin: Presupuestos

                Case "Ot"
                    ' Ot gets a 79-pixel panel, between the 44 of most tables and the 106 of
                    ' Articulos.
                    PANEL_FILTROS.Height = 79
                    Dim FRM_Ot As FiltroGrillaOrdenes = FiltroGrillaOrdenes
                    FRM_Ot.TopLevel = False
                    FRM_Ot.Dock = DockStyle.Fill
                    FRM_Ot.Parent = PANEL_FILTROS
                    FRM_Ot.Show()
                    FRM_Ot = Nothing
                    'fin: OT
                Case "Vencimientos OT"
                    PANEL_FILTROS.Height = 44
                    ' The local is again named FRM_Ot. Each Case is its own block scope in Visual
                    ' Basic, so this declaration does not clash with the one in the Ot Case above.
                    Dim FRM_Ot As FiltroGrillaVencOt = FiltroGrillaVencOt
                    FRM_Ot.TopLevel = False
                    FRM_Ot.Dock = DockStyle.Fill
                    FRM_Ot.Parent = PANEL_FILTROS
                    FRM_Ot.Show()
                    FRM_Ot = Nothing

                Case "Seguimientos"
                    ' Seguimientos disables ADD and DEL only when FiltrosGrilla is on.
                    ADD.Enabled = False
                    DEL.Enabled = False
                    ' After disabling both buttons, Seguimientos embeds its filter form exactly as
                    ' the other tables do, at 44 pixels.
                    PANEL_FILTROS.Height = 44
                    Dim FRM_Seg As FiltroGrillaSeguimientos = FiltroGrillaSeguimientos
                    FRM_Seg.TopLevel = False
                    FRM_Seg.Dock = DockStyle.Fill
                    FRM_Seg.Parent = PANEL_FILTROS
                    FRM_Seg.Show()
                    FRM_Seg = Nothing
                    'fin: seg.

                Case "PROFORMAS"
                    ' ADD was already disabled for PROFORMAS before this Select, so this block
                    ' only sizes the panel and embeds the filter form.
                    PANEL_FILTROS.Height = 44

                    Dim FRM_Profor As FiltroGrillaProformas = FiltroGrillaProformas
                    FRM_Profor.TopLevel = False
                    FRM_Profor.Dock = DockStyle.Fill
                    FRM_Profor.Parent = PANEL_FILTROS
                    FRM_Profor.Show()
                    FRM_Profor = Nothing
                    'FIN= Proformas

                Case "Inspecciones"
                    ' As with PROFORMAS, ADD is already off for Inspecciones from the rule above;
                    ' this block only embeds the filter form at 44 pixels.
                    PANEL_FILTROS.Height = 44

                    Dim FRM_Insp As FiltroGrillaInspecciones = FiltroGrillaInspecciones
                    FRM_Insp.TopLevel = False
                    FRM_Insp.Dock = DockStyle.Fill
                    FRM_Insp.Parent = PANEL_FILTROS
                    FRM_Insp.Show()
                    FRM_Insp = Nothing
                    'FIN= INSP

            End Select
        Else
            ' Hidden for every table on this path. The Select below then closes and disposes the
            ' filter form each listed table would otherwise have embedded, with Seguimientos as
            ' the one table that still gets its form.
            PANEL_FILTROS.Visible = False
            Select Case NombreTablaGrillaPanel
                Case "Entidades"
                    ' Naming the default instance creates it if none exists, so this may build a
                    ' form only to close and dispose it. After disposal, the next reference to
                    ' FiltroGrillaEntidades yields a new instance rather than this one.
                    FiltroGrillaEntidades.Close()
                    FiltroGrillaEntidades.Dispose()
                    'fin: Entidades

                Case "Articulos"
                    ' Movimientos has no Case on this path, since this method references no filter
                    ' form for it.
                    FiltroGrillaArticulos.Close()
                    FiltroGrillaArticulos.Dispose()
                    'fin: Articulos

                Case "Presupuestos"
                    FiltroGrillaPresupuestos.Close()
                    FiltroGrillaPresupuestos.Dispose()
                    'fin: Presupuestos

                Case "Ot"
                    FiltroGrillaOrdenes.Close()
                    FiltroGrillaOrdenes.Dispose()
                    'fin: OT

                Case "Vencimientos OT"
                    FiltroGrillaVencOt.Close()
                    FiltroGrillaVencOt.Dispose()
                    'fin: vencots

                Case "Seguimientos"
                    ' Unlike the other tables in this branch, Seguimientos gets its filter form
                    ' embedded and shown here too, inside the PANEL_FILTROS hidden just above.
                    PANEL_FILTROS.Height = 44
                    ' PANEL_FILTROS was hidden just above, so this form is created, parented and
                    ' shown but not seen unless the panel is made visible again.
                    Dim FRM_Seg As FiltroGrillaSeguimientos = FiltroGrillaSeguimientos
                    FRM_Seg.TopLevel = False
                    FRM_Seg.Dock = DockStyle.Fill
                    FRM_Seg.Parent = PANEL_FILTROS
                    FRM_Seg.Show()
                    FRM_Seg = Nothing
                    'fin: seg.

                Case "PROFORMAS"
                    ' Tables without a Case on this path, such as Usuarios, Clientes or Bancos,
                    ' neither create nor dispose a filter form here.
                    FiltroGrillaProformas.Close()
                    FiltroGrillaProformas.Dispose()
                    'fin: proformas
                Case "Inspecciones"

                    FiltroGrillaInspecciones.Close()
                    FiltroGrillaInspecciones.Dispose()
                    'fin: inspecciones

            End Select
        End If

        ' This switches editing for the whole view. Every column configured below sets AllowEdit
        ' to False, so those cells stay read-only even when ModoEdicionSimple is True. Only fields
        ' that no block touches keep the view's setting.
        GridView1.OptionsBehavior.Editable = ModoEdicionSimple
        'OK
        If Me.ParentForm Is Nothing Then
            ' Both branches set the same style. The form always has no control box and a fixed
            ' dialog border, whether or not it sits inside another form.
            Me.ControlBox = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.ControlBox = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' --- CREATE FIELDS LIST
        'OK
        Campos = CreateCampos()

        'OK
        Dim CI As Integer = 0
        ' -- POPULATE DATAVIEW
        'OK
        GridControl1.DataSource = CreateDataTable(tbl)
        ' The grid stays hidden while the editors and columns below are set up, and the main
        ' screen shows the wait cursor for the same span. Both are undone only at the end of this
        ' method. Nothing restores them if a step in between throws, so a field list that does not
        ' fit its Case leaves the grid hidden and the wait cursor showing.
        GridControl1.Visible = False
        ' mbCargandoGrilla was set at the start of the load. It is cleared as soon as the data
        ' source is assigned, before any column is configured, so anything that reads it sees the
        ' load as finished during the column setup below.
        mbCargandoGrilla = False
        PantallaPrincipal.Cursor = Cursors.WaitCursor

        '1 -- PrimaryKey
        ' -- Clave Primaria
        tbl.PrimaryKey = New DataColumn() {tbl.Columns(Campos(0))}

        'OK
        Dim RI_CalcEdit As RepositoryItemCalcEdit = CType( _
     GridControl1.RepositoryItems.Add("CalcEdit"), RepositoryItemCalcEdit)
        ' Each RepositoryItems.Add call creates and registers a new editor. The two "CalcEdit"
        ' items are separate objects with separate formats: RI_CalcEdit shows plain numbers for
        ' Año, Paños and D.Taltedex, and RI_Euros shows amounts.
        RI_CalcEdit.NullText = String.Empty
        ' RI_CalcEdit sets FormatType Numeric but no FormatString. It backs Año in Vehículos,
        ' Paños in Vencimientos OT, Presupuestos and Ot, and D.Taltedex in Presupuestos and Ot, so
        ' a change to this editor affects all six columns.
        RI_CalcEdit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric


        ' **  Agrego columna texto
        Dim RI_TxtEdit As RepositoryItemTextEdit = CType( _
      GridControl1.RepositoryItems.Add("TextEdit"), RepositoryItemTextEdit)
        ' An empty NullText makes a cell holding DBNull show as blank. RI_TxtEdit is the editor
        ' most columns below use, text or not, so a numeric field given this editor shows its
        ' value with no number format.
        RI_TxtEdit.NullText = String.Empty

        ' **  Agrego columna texto
        Dim RI_MemoEdit As RepositoryItemMemoEdit = CType( _
      GridControl1.RepositoryItems.Add("MemoEdit"), RepositoryItemMemoEdit)
        ' The memo editor backs the observation columns of Movimientos, Proveedores, Clientes,
        ' Alquileres and Entidades and no other column.
        RI_MemoEdit.NullText = String.Empty


        'OK
        ' Agrego columna reposito euros
        Dim RI_Euros As RepositoryItemCalcEdit = CType( _
        GridControl1.RepositoryItems.Add("CalcEdit"), RepositoryItemCalcEdit)
        RI_Euros.NullText = String.Empty
        RI_Euros.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Always two decimals, with a group separator every three digits, using the current
        ' culture's symbols. In the invariant culture, 1234.5 shows as 1,234.50, 0 as 0.00 and -5
        ' as -5.00. This editor is used for every amount and also for stock and exchange rate.
        RI_Euros.DisplayFormat.FormatString = "##,##0.00"

        'OK
        Dim RI_Fecha As RepositoryItemDateEdit = CType( _
        GridControl1.RepositoryItems.Add("DateEdit"), RepositoryItemDateEdit)
        ' RI_Fecha is the plain date editor for the date columns of Movimientos, Articulos,
        ' Alquileres, Vencimientos OT, Presupuestos, Ot, Seguimientos, Recibos and OP. PROFORMAS
        ' and Inspecciones use RI_Fecha_Dia_Corta instead.
        RI_Fecha.NullDate = String.Empty
        ' Day and month are padded to two digits and the year has four. Any time part of the value
        ' is not shown.
        RI_Fecha.DisplayFormat.FormatString = "dd/MM/yyyy"

        '1 ) Repositorio para Fechas con Dia de Semana
        'OK
        Dim RI_Fecha_Dia As RepositoryItemDateEdit = CType( _
        GridControl1.RepositoryItems.Add("DateEdit"), RepositoryItemDateEdit)
        RI_Fecha_Dia.NullDate = String.Empty
        ' dddd is the full weekday name in the current culture. HH is the 24-hour hour, and tt
        ' still appends the culture's AM/PM designator after it.
        RI_Fecha_Dia.DisplayFormat.FormatString = "dddd dd/MM/yyyy HH:mm:ss tt"


        'OK
        Dim RI_Fecha_Dia_Corta As RepositoryItemDateEdit = CType( _
        GridControl1.RepositoryItems.Add("DateEdit"), RepositoryItemDateEdit)
        RI_Fecha_Dia_Corta.NullDate = String.Empty
        ' Date plus 24-hour time to the minute, with no seconds. It is used for the request and
        ' reception dates of PROFORMAS and Inspecciones.
        RI_Fecha_Dia_Corta.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"


        'OK
        Dim RI_Check As RepositoryItemCheckEdit = CType( _
GridControl1.RepositoryItems.Add("CheckEdit"), RepositoryItemCheckEdit)
        RI_Check.CheckStyle = CType(16, DevExpress.XtraEditors.Controls.CheckStyles)
        ' imageList2 must hold at least nine images. Indices 7 and 8 are read here, and an index
        ' past the end throws while the form loads.
        RI_Check.PictureChecked = imageList2.Images(7)
        RI_Check.PictureUnchecked = imageList2.Images(8)


        'OK
        Dim RI_VALIDADOR_SN As RepositoryItemImageComboBox = CType( _
       GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_VALIDADOR_SN.SmallImages = imageList3
        ' ImageComboBoxItem takes the text shown, then the value matched against the cell, then
        ' the image index into SmallImages. Here a cell holding "ALTA" shows the text 2, "NORMAL"
        ' shows 1 and "N/A" shows 0. The last two share image 3.
        RI_VALIDADOR_SN.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("2", "ALTA", 0))
        RI_VALIDADOR_SN.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", "NORMAL", 3))
        RI_VALIDADOR_SN.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", "N/A", 3))

        ' Sorted orders the dropdown list by its text. It does not change which value maps to
        ' which text or image.
        RI_VALIDADOR_SN.Sorted = True
        RI_VALIDADOR_SN.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        'OK
        Dim RI_SEGURO As RepositoryItemImageComboBox = CType( _
      GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_SEGURO.SmallImages = imageList3
        ' Boolean values. False shows "0" with image 3, and True shows "1" with image 0. This
        ' editor is used for An. in Movimientos, Baja in Articulos and the "A" column of
        ' Presupuestos and Ot, so those fields are expected to hold True or False.
        RI_SEGURO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_SEGURO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 0))
        RI_SEGURO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_SUSPENDIDO As RepositoryItemImageComboBox = CType( _
     GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_SUSPENDIDO.SmallImages = imageList3
        RI_SUSPENDIDO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 0))
        RI_SUSPENDIDO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 1))
        RI_SUSPENDIDO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_SISTEMA As RepositoryItemImageComboBox = CType( _
    GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_SISTEMA.SmallImages = imageList3
        ' Used for the "T" column of Presupuestos. True shows image 7, and False shows image 3.
        RI_SISTEMA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_SISTEMA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 7))
        RI_SISTEMA.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_ACTIVO As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        ' For RI_SEGURO, RI_SISTEMA, RI_ACTIVO, RI_CONTACTO_ALTA, RI_USUARIO_ALTA,
        ' RI_CHEQUE_ACREDITADO and RI_USUARIO_SU, False is the same item, "0" with image 3. They
        ' differ only in the image for True: 0, 7, 0, 2, 0, 1 and 1 in that order. That image is
        ' what tells one flag column from another at a glance.
        RI_ACTIVO.SmallImages = imageList3
        ' True shows image 0, and False shows image 3. It is used for the active flag of
        ' Proveedores and Clientes, Abierto in Alquileres and the "C" column of Ot.
        RI_ACTIVO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_ACTIVO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 0))
        RI_ACTIVO.Sorted = True
        RI_ACTIVO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_ENTIDAD_SALIENTE As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_ENTIDAD_SALIENTE.SmallImages = imageList3
        ' Compared with RI_ACTIVO, False maps to image 2 and True to image 6. It is used for the
        ' "C" column of Presupuestos, so the same Boolean looks different there than in the "C"
        ' column of Ot.
        RI_ENTIDAD_SALIENTE.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 2))
        RI_ENTIDAD_SALIENTE.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 6))
        RI_ENTIDAD_SALIENTE.Sorted = True
        RI_ENTIDAD_SALIENTE.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_CONTACTO_ALTA As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_CONTACTO_ALTA.SmallImages = imageList3

        RI_CONTACTO_ALTA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        ' True shows image 2, and False shows image 3. It is used for the "O" column of Ot.
        RI_CONTACTO_ALTA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 2))
        RI_CONTACTO_ALTA.Sorted = True
        RI_CONTACTO_ALTA.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'SEGUIMIENTOS---
        Dim RI_LEIDO As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_LEIDO.SmallImages = imageList2

        ' The values are the strings "SIN LEER", "LEIDO" and "N/A", shown as 2, 1 and 0. The
        ' images come from imageList2, not imageList3.
        RI_LEIDO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("2", "SIN LEER", 3))
        RI_LEIDO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", "LEIDO", 2))
        RI_LEIDO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", "N/A", 1))
        RI_LEIDO.Sorted = True


        'SEGUIMIENTOS---
        Dim RI_ESTRELLAS As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_ESTRELLAS.SmallImages = ImageListESTRELLAS

        ' Text and value are the reverse of RI_LEIDO. Here the value is a rating word from "N/A"
        ' to "EXCELENTE", and the text shown is the number 0 to 5. Each uses the image of the same
        ' index from ImageListESTRELLAS, which therefore needs at least six images.
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", "N/A", 0))
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", "MALO", 1))
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("2", "REGULAR", 2))
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("3", "BUENO", 3))
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("4", "MUY BUENO", 4))
        RI_ESTRELLAS.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("5", "EXCELENTE", 5))
        RI_ESTRELLAS.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        'OK
        Dim RI_USUARIO_ALTA As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_USUARIO_ALTA.SmallImages = imageList3
        ' True shows "1" with image 0, and False shows "0" with image 3. This is the most shared
        ' flag editor. It serves Susp. and Baja in Usuarios, the hidden flags in Seguimientos, and
        ' An. in Recibos and OP.
        RI_USUARIO_ALTA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_USUARIO_ALTA.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 0))
        RI_USUARIO_ALTA.Sorted = True
        RI_USUARIO_ALTA.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        Dim RI_USUARIO_PRINCIPAL As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_USUARIO_PRINCIPAL.SmallImages = imageList3
        ' Integer values 0 to 3, each shown as its own number, with images 0, 1, 5 and 3. It is
        ' used by Lectura in Alquileres. A value outside 0 to 3 matches no item.
        RI_USUARIO_PRINCIPAL.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", 0, 0))
        RI_USUARIO_PRINCIPAL.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", 1, 1))
        RI_USUARIO_PRINCIPAL.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("2", 2, 5))
        RI_USUARIO_PRINCIPAL.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("3", 3, 3))
        RI_USUARIO_PRINCIPAL.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        Dim RI_CHEQUE_ACREDITADO As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_CHEQUE_ACREDITADO.SmallImages = imageList3

        ' Same mapping as RI_USUARIO_SU but without Sorted: True shows image 1, and False shows
        ' image 3. It is used for the Web column of Articulos.
        RI_CHEQUE_ACREDITADO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_CHEQUE_ACREDITADO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 1))
        RI_CHEQUE_ACREDITADO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        Dim RI_USUARIO_SU As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_USUARIO_SU.SmallImages = imageList3
        ' True shows "1" with image 1, and False shows "0" with image 3. It is used for Val. in
        ' Movimientos, Kardex in Articulos, Vigente in Operarios and V in Paquetes.
        RI_USUARIO_SU.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", False, 3))
        RI_USUARIO_SU.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", True, 1))
        RI_USUARIO_SU.Sorted = True
        RI_USUARIO_SU.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        Dim RI_USUARIO_CREADOR As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_USUARIO_CREADOR.SmallImages = imageList3
        ' The mapping here runs the other way from the other flag editors: True shows "0" with
        ' image 3, and False shows "1" with image 0. It is used for Susp. in Depósitos and Act. in
        ' Entidades. The same image therefore means opposite stored values there and in columns
        ' that use RI_USUARIO_ALTA.
        RI_USUARIO_CREADOR.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", True, 3))
        RI_USUARIO_CREADOR.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", False, 0))
        RI_USUARIO_CREADOR.Sorted = True
        RI_USUARIO_CREADOR.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        Dim RI_ESTADO_CONFIRMADO As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_ESTADO_CONFIRMADO.SmallImages = imageList3
        ' Boolean value, with a readable description as the text. True shows "Con Factura" with
        ' image 8, and False shows "Sin Factura" with image 3. Together with image 9 in
        ' RI_TIENE_OT, imageList3 needs at least ten images.
        RI_ESTADO_CONFIRMADO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Con Factura", True, 8))
        RI_ESTADO_CONFIRMADO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sin Factura", False, 3))
        RI_ESTADO_CONFIRMADO.Sorted = True
        RI_ESTADO_CONFIRMADO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        Dim RI_TIENE_OT As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        ' True shows "Con Orden de Trabajo" with image 9 and False "Sin Orden de Trabajo" with
        ' image 3. The editor backs only the OT column of Presupuestos.
        RI_TIENE_OT.SmallImages = imageList3
        RI_TIENE_OT.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Con Orden de Trabajo", True, 9))
        RI_TIENE_OT.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sin Orden de Trabajo", False, 3))
        RI_TIENE_OT.Sorted = True
        RI_TIENE_OT.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center

        Dim RI_ABIERTO As RepositoryItemImageComboBox = CType( _
GridControl1.RepositoryItems.Add("ImageComboBoxEdit"), RepositoryItemImageComboBox)
        RI_ABIERTO.SmallImages = imageList3
        ' Integer values, with text and value crossed over. A cell holding 1 shows "0" with image
        ' 1, 0 shows "1" with image 3, and -1 shows "-1" with image 0. It is used for Pr. in
        ' PROFORMAS and Ins. in Inspecciones, so those fields are expected to hold exactly 1, 0 or
        ' -1.
        RI_ABIERTO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", 1, 1))
        RI_ABIERTO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", 0, 3))
        RI_ABIERTO.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("-1", -1, 0))

        RI_ABIERTO.Sorted = True
        RI_ABIERTO.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center


        ' imageList1 supplies the header images chosen by each column's ImageIndex below. It is
        ' separate from the cell images of the combo editors, so ImageIndex 3 on a column refers
        ' to this list.
        GridView1.Images = imageList1
        '1.-- ID:
        Dim GC_codigo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))

        'primer campo siempre oculto:
        GC_codigo.Visible = False
        ' This is the key field set above. It is hidden and also kept out of the customization
        ' form, so the user cannot bring it back.
        GC_codigo.OptionsColumn.ShowInCustomizationForm = False
        ' Assigning Nothing only drops this local reference, and the column keeps every setting
        ' made on it. The same step ends each block below.
        GC_codigo = Nothing
        ' From here CI points at the second field. Every Case below reads Campos(CI) and then
        ' steps CI by one, so columns are addressed purely by position. The field order from
        ' CreateCampos must match the order of the blocks in the matching Case, or captions and
        ' editors land on the wrong columns. A table with fewer fields than its Case expects fails
        ' at the first missing position.
        CI += 1

        'OK
        Select Case NombreTablaGrillaPanel
            ' Usuarios, after the key: user, profile, assigned entity or branch, suspended flag,
            ' removed flag. Both flags use RI_USUARIO_ALTA. Case labels are compared as exact
            ' strings, so NombreTablaGrillaPanel must carry the same spelling and accents.
            Case "Usuarios"
                ' Pattern used in every block. ShowInCustomizationForm lets the user hide the
                ' column and restore it. AllowEdit False keeps the cells read-only. FixedWidth
                ' keeps the set width when the view resizes columns. ColumnEdit picks one of the
                ' shared editors built above, so a change to an editor affects every column that
                ' uses it.
                Dim GC_Usuario As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1), the first field after the hidden key. Usuarios reads Campos(1)
                ' through Campos(5), so CreateCampos must return at least six names; with five,
                ' reading Campos(5) for Baja fails after the key and four columns are already set.
                GC_Usuario.OptionsColumn.ShowInCustomizationForm = True
                GC_Usuario.OptionsColumn.AllowEdit = False
                GC_Usuario.OptionsColumn.FixedWidth = True
                GC_Usuario.ColumnEdit = RI_TxtEdit
                ' Visible is not set on this first column, while the later ones set it to True.
                ' Most Case blocks follow that pattern, so the first column keeps whatever
                ' visibility the view gave it when the data was bound.
                GC_Usuario.Width = 200
                GC_Usuario.Caption = "Usuario"
                GC_Usuario = Nothing
                CI += 1
                Dim GC_Perfil As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Perfil.OptionsColumn.ShowInCustomizationForm = True
                GC_Perfil.OptionsColumn.AllowEdit = False
                GC_Perfil.OptionsColumn.FixedWidth = True
                GC_Perfil.ColumnEdit = RI_TxtEdit
                GC_Perfil.Visible = True
                ' Campos(2), the profile, 100 pixels wide.
                GC_Perfil.Width = 100
                GC_Perfil.Caption = "Perfil"
                GC_Perfil = Nothing
                CI += 1
                Dim GC_Entidad_Asignada As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Entidad_Asignada.OptionsColumn.ShowInCustomizationForm = True
                GC_Entidad_Asignada.OptionsColumn.AllowEdit = False
                GC_Entidad_Asignada.OptionsColumn.FixedWidth = True
                GC_Entidad_Asignada.ColumnEdit = RI_TxtEdit
                GC_Entidad_Asignada.Visible = True
                ' Campos(3) may hold either an entity or a branch; both share this one caption, at
                ' 170 pixels.
                GC_Entidad_Asignada.Width = 170
                GC_Entidad_Asignada.Caption = "Entidad / Sucursal"
                GC_Entidad_Asignada = Nothing
                CI += 1
                Dim GC_Suspendido As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Suspendido.OptionsColumn.ShowInCustomizationForm = True
                GC_Suspendido.OptionsColumn.AllowEdit = False
                GC_Suspendido.OptionsColumn.FixedWidth = False
                ' Flag columns stay at 44 pixels. AllowSize False stops the user resizing them,
                ' and MinWidth keeps them from being squeezed below that.
                GC_Suspendido.OptionsColumn.AllowSize = False
                ' Campos(4). Campos(5) below uses the same editor, so the suspended and removed
                ' flags show a stored value the same way.
                GC_Suspendido.ColumnEdit = RI_USUARIO_ALTA
                GC_Suspendido.Caption = "Susp."
                GC_Suspendido.Visible = True
                GC_Suspendido.Width = 44
                GC_Suspendido.MinWidth = 44
                GC_Suspendido = Nothing
                CI += 1
                Dim GC_Baja As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Baja.OptionsColumn.ShowInCustomizationForm = True
                GC_Baja.OptionsColumn.AllowEdit = False
                GC_Baja.OptionsColumn.FixedWidth = False
                GC_Baja.OptionsColumn.AllowSize = False
                GC_Baja.ColumnEdit = RI_USUARIO_ALTA
                GC_Baja.Caption = "Baja"
                GC_Baja.Visible = True
                GC_Baja.Width = 44
                GC_Baja.MinWidth = 44
                ' Campos(5) is the last field Usuarios configures. The set widths add up to 200 +
                ' 100 + 170 + 44 + 44 = 558 pixels.
                GC_Baja = Nothing

                'SUCURSALES:
            Case "Sucursales"
                ' Sucursales has three fields after the key: branch, company, locality.
                Dim GC_Razon As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). The three Sucursales columns take 130, 130 and 170 pixels, 430 in
                ' all, and any fourth field after them keeps the view's defaults.
                GC_Razon.OptionsColumn.ShowInCustomizationForm = True
                GC_Razon.OptionsColumn.AllowEdit = False
                GC_Razon.OptionsColumn.FixedWidth = True
                GC_Razon.ColumnEdit = RI_TxtEdit
                GC_Razon.Width = 130
                GC_Razon.Caption = "Sucursal"
                GC_Razon = Nothing
                CI += 1
                Dim GC_Empresa As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Empresa.OptionsColumn.ShowInCustomizationForm = True
                GC_Empresa.OptionsColumn.AllowEdit = False
                GC_Empresa.OptionsColumn.FixedWidth = True
                GC_Empresa.ColumnEdit = RI_TxtEdit
                GC_Empresa.Visible = True
                GC_Empresa.Width = 130
                GC_Empresa.Caption = "Empresa"
                GC_Empresa = Nothing
                CI += 1
                Dim GC_Localidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Localidad.OptionsColumn.ShowInCustomizationForm = True
                GC_Localidad.OptionsColumn.AllowEdit = False
                GC_Localidad.OptionsColumn.FixedWidth = True
                GC_Localidad.ColumnEdit = RI_TxtEdit
                GC_Localidad.Visible = True
                GC_Localidad.Width = 170
                GC_Localidad.Caption = "Localidad"
                GC_Localidad = Nothing

                'TARJETAS DE CREDITO:

            Case "Tarjetas de Crédito"
                ' Tarjetas de Crédito has three fields after the key: card, merchant number, bank
                ' account.
                Dim GC_tarjeta As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' This block runs only for the exact name with the accented é. Its three columns,
                ' Campos(1) to Campos(3), take 200, 100 and 150 pixels.
                GC_tarjeta.OptionsColumn.ShowInCustomizationForm = True
                GC_tarjeta.OptionsColumn.AllowEdit = False
                GC_tarjeta.OptionsColumn.FixedWidth = True
                GC_tarjeta.ColumnEdit = RI_TxtEdit
                GC_tarjeta.Width = 200
                GC_tarjeta.Caption = "Tarjeta"
                GC_tarjeta = Nothing
                CI += 1
                Dim GC_nrocomer As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrocomer.OptionsColumn.ShowInCustomizationForm = True
                GC_nrocomer.OptionsColumn.AllowEdit = False
                GC_nrocomer.OptionsColumn.FixedWidth = True
                GC_nrocomer.ColumnEdit = RI_TxtEdit
                GC_nrocomer.Visible = True
                GC_nrocomer.Width = 100
                GC_nrocomer.Caption = "Nro.Comercio"
                GC_nrocomer = Nothing
                CI += 1
                Dim GC_nrocuenta As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrocuenta.OptionsColumn.ShowInCustomizationForm = True
                GC_nrocuenta.OptionsColumn.AllowEdit = False
                GC_nrocuenta.OptionsColumn.FixedWidth = True
                GC_nrocuenta.ColumnEdit = RI_TxtEdit
                GC_nrocuenta.Visible = True
                GC_nrocuenta.Width = 150
                GC_nrocuenta.Caption = "Cuenta Bancaria"
                GC_nrocuenta = Nothing

                'FIN TARJETAS

                'MOVIMIENTOS
            Case "Movimientos"
                ' Movimientos, after the key: date, issuing user, voucher, source depot,
                ' destination depot, observations, annulled flag (RI_SEGURO), validated flag
                ' (RI_USUARIO_SU), movement type, withdrawn by. Date columns use RI_Fecha and
                ' cannot be resized.
                Dim GC_fecha As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Movimientos walks Campos(1) to Campos(10), so CreateCampos must
                ' supply eleven names including the key.
                GC_fecha.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha.OptionsColumn.AllowEdit = False
                GC_fecha.ColumnEdit = RI_Fecha

                ' Centring header and cell keeps the fixed-length dd/MM/yyyy text under its
                ' caption. The other date columns in this method repeat these two lines.
                GC_fecha.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.Width = 90
                GC_fecha.Caption = "Fecha"
                ' Date columns leave FixedWidth unset and set AllowSize False instead, so the user
                ' cannot drag the 90-pixel width.
                GC_fecha.OptionsColumn.AllowSize = False
                GC_fecha = Nothing
                CI += 1
                Dim GC_Usuario As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Usuario.OptionsColumn.ShowInCustomizationForm = True
                GC_Usuario.OptionsColumn.AllowEdit = False
                GC_Usuario.OptionsColumn.FixedWidth = True
                GC_Usuario.ColumnEdit = RI_TxtEdit
                GC_Usuario.Width = 100
                ' Campos(2), the issuing user, 100 pixels.
                GC_Usuario.Caption = "Emitió"
                GC_Usuario = Nothing
                CI += 1
                Dim GC_NROCOMP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROCOMP.OptionsColumn.ShowInCustomizationForm = True
                GC_NROCOMP.OptionsColumn.AllowEdit = False
                GC_NROCOMP.OptionsColumn.FixedWidth = True

                GC_NROCOMP.ColumnEdit = RI_TxtEdit
                ' Campos(3), the voucher, 120 pixels.
                GC_NROCOMP.Width = 120
                GC_NROCOMP.Caption = "Comprobante"
                GC_NROCOMP = Nothing
                CI += 1
                Dim GC_NROORIGEN As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROORIGEN.OptionsColumn.ShowInCustomizationForm = True
                GC_NROORIGEN.OptionsColumn.AllowEdit = False
                GC_NROORIGEN.OptionsColumn.FixedWidth = True

                GC_NROORIGEN.ColumnEdit = RI_TxtEdit
                ' Campos(4); the source and destination depots at Campos(4) and Campos(5) are 100
                ' pixels each.
                GC_NROORIGEN.Width = 100
                GC_NROORIGEN.Caption = "Dep.Orig"
                GC_NROORIGEN = Nothing
                CI += 1
                Dim GC_NRODESTINO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NRODESTINO.OptionsColumn.ShowInCustomizationForm = True
                GC_NRODESTINO.OptionsColumn.AllowEdit = False
                GC_NRODESTINO.OptionsColumn.FixedWidth = True

                GC_NRODESTINO.ColumnEdit = RI_TxtEdit
                GC_NRODESTINO.Width = 100
                GC_NRODESTINO.Caption = "Dep.Dest."
                GC_NRODESTINO = Nothing

                CI += 1
                Dim GC_OBSERVACION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OBSERVACION.Visible = True
                GC_OBSERVACION.OptionsColumn.ShowInCustomizationForm = True
                GC_OBSERVACION.OptionsColumn.AllowEdit = False
                GC_OBSERVACION.OptionsColumn.FixedWidth = True
                GC_OBSERVACION.OptionsColumn.AllowSize = True
                GC_OBSERVACION.ColumnEdit = RI_MemoEdit
                GC_OBSERVACION.Visible = True
                ' Campos(6), the observations, 100 pixels wide.
                GC_OBSERVACION.Width = 100
                GC_OBSERVACION.Caption = "Observaciones"
                GC_OBSERVACION = Nothing

                CI += 1
                Dim GC_ANULADO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ANULADO.OptionsColumn.ShowInCustomizationForm = True
                GC_ANULADO.OptionsColumn.AllowEdit = False
                GC_ANULADO.OptionsColumn.FixedWidth = False
                GC_ANULADO.OptionsColumn.AllowSize = False
                ' Campos(7). RI_SEGURO has items only for True and False, so any other stored
                ' value matches none of them.
                GC_ANULADO.ColumnEdit = RI_SEGURO
                GC_ANULADO.Caption = "An."
                GC_ANULADO.Visible = True
                GC_ANULADO.Width = 44
                GC_ANULADO.MinWidth = 44
                GC_ANULADO = Nothing

                CI += 1
                Dim GC_VALIDADO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_VALIDADO.OptionsColumn.ShowInCustomizationForm = True
                GC_VALIDADO.OptionsColumn.AllowEdit = False
                GC_VALIDADO.OptionsColumn.FixedWidth = False
                GC_VALIDADO.OptionsColumn.AllowSize = False
                ' Campos(8). An. and Val. use different editors, so a stored True shows image 0 in
                ' An. but image 1 in Val.
                GC_VALIDADO.ColumnEdit = RI_USUARIO_SU
                GC_VALIDADO.Caption = "Val."
                GC_VALIDADO.Visible = True

                GC_VALIDADO.Width = 44
                GC_VALIDADO.MinWidth = 44
                GC_VALIDADO = Nothing

                CI += 1
                Dim GC_TIPOm As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TIPOm.OptionsColumn.ShowInCustomizationForm = True
                GC_TIPOm.OptionsColumn.AllowEdit = False
                GC_TIPOm.OptionsColumn.FixedWidth = True
                ' Campos(9). The movement type is text squeezed into 44 pixels like the flags, but
                ' with FixedWidth on and AllowSize left at its default, so the user can still
                ' widen it.
                GC_TIPOm.ColumnEdit = RI_TxtEdit
                GC_TIPOm.Caption = "Mov."
                GC_TIPOm.Visible = True
                GC_TIPOm.Width = 44
                GC_TIPOm.MinWidth = 44
                GC_TIPOm = Nothing
                CI += 1
                Dim GC_Retiro As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Retiro.OptionsColumn.ShowInCustomizationForm = True
                GC_Retiro.OptionsColumn.AllowEdit = False
                GC_Retiro.OptionsColumn.FixedWidth = True
                ' Campos(10), the last Movimientos field. Without the MinWidth set below, the set
                ' widths would total 842 pixels; with it, Retiró alone takes at least 300.
                GC_Retiro.ColumnEdit = RI_TxtEdit
                GC_Retiro.Visible = True
                GC_Retiro.Width = 100
                GC_Retiro.Caption = "Retiró"
                ' The MinWidth of 300 takes over from the width of 100 set above. This column
                ' cannot be narrower than 300 pixels.
                GC_Retiro.MinWidth = 300
                GC_Retiro = Nothing
                'FIN MOVIMIENTOS


            Case "Localidades"
                ' Localidades has four fields after the key: locality, postcode, province,
                ' country.
                Dim GC_LOCALIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(4). The locality is 200 pixels and the other three 100 each,
                ' 500 in all.
                GC_LOCALIDAD.OptionsColumn.ShowInCustomizationForm = True
                GC_LOCALIDAD.OptionsColumn.AllowEdit = False
                GC_LOCALIDAD.OptionsColumn.FixedWidth = True
                GC_LOCALIDAD.ColumnEdit = RI_TxtEdit
                GC_LOCALIDAD.Width = 200
                GC_LOCALIDAD.Caption = "Localidad"
                GC_LOCALIDAD = Nothing

                CI += 1
                Dim GC_CODIGO_POSTAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CODIGO_POSTAL.OptionsColumn.ShowInCustomizationForm = True
                GC_CODIGO_POSTAL.OptionsColumn.AllowEdit = False
                GC_CODIGO_POSTAL.OptionsColumn.FixedWidth = True
                GC_CODIGO_POSTAL.ColumnEdit = RI_TxtEdit
                GC_CODIGO_POSTAL.Visible = True
                GC_CODIGO_POSTAL.Width = 100
                GC_CODIGO_POSTAL.Caption = "Cod.Postal"
                GC_CODIGO_POSTAL = Nothing
                CI += 1
                Dim GC_PROVINCIA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PROVINCIA.OptionsColumn.ShowInCustomizationForm = True
                GC_PROVINCIA.OptionsColumn.AllowEdit = False
                GC_PROVINCIA.OptionsColumn.FixedWidth = True
                GC_PROVINCIA.ColumnEdit = RI_TxtEdit
                GC_PROVINCIA.Visible = True
                GC_PROVINCIA.Width = 100
                GC_PROVINCIA.Caption = "Provincia"
                GC_PROVINCIA = Nothing

                CI += 1
                Dim GC_PAIS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PAIS.OptionsColumn.ShowInCustomizationForm = True
                GC_PAIS.OptionsColumn.AllowEdit = False
                GC_PAIS.OptionsColumn.FixedWidth = True

                GC_PAIS.ColumnEdit = RI_TxtEdit
                GC_PAIS.Visible = True
                GC_PAIS.Width = 100
                GC_PAIS.Caption = "País"
                GC_PAIS = Nothing


            ' Contactos, after the key: contact, category, address, home phone, mobile, work
            ' phone, locality, email.
            Case "Contactos"
                ' Campos(1) to Campos(8), nine names including the key. The contact name is 200
                ' pixels and the other seven 100 each, 900 in all.
                Dim GC_Contacto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Contacto.OptionsColumn.ShowInCustomizationForm = True
                GC_Contacto.OptionsColumn.AllowEdit = False
                GC_Contacto.OptionsColumn.FixedWidth = True
                GC_Contacto.ColumnEdit = RI_TxtEdit
                GC_Contacto.Width = 200
                GC_Contacto.Caption = "Contacto"
                GC_Contacto = Nothing
                CI += 1
                Dim GC_Categoria_Contacto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Categoria_Contacto.OptionsColumn.ShowInCustomizationForm = True
                GC_Categoria_Contacto.OptionsColumn.AllowEdit = False
                GC_Categoria_Contacto.OptionsColumn.FixedWidth = True
                GC_Categoria_Contacto.ColumnEdit = RI_TxtEdit
                GC_Categoria_Contacto.Visible = True
                GC_Categoria_Contacto.Width = 100
                GC_Categoria_Contacto.Caption = "Cat.Contacto"
                GC_Categoria_Contacto = Nothing
                CI += 1
                Dim GC_Direccion As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Direccion.OptionsColumn.ShowInCustomizationForm = True
                GC_Direccion.OptionsColumn.AllowEdit = False
                GC_Direccion.OptionsColumn.FixedWidth = True

                GC_Direccion.ColumnEdit = RI_TxtEdit
                GC_Direccion.Visible = True
                GC_Direccion.Width = 100
                ' Campos(3), the address. The phones follow at Campos(4), Campos(5) and Campos(6):
                ' home, mobile and work in that order.
                GC_Direccion.Caption = "Dirección"
                GC_Direccion = Nothing
                CI += 1
                Dim GC_Telefono_Particular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Telefono_Particular.OptionsColumn.ShowInCustomizationForm = True
                GC_Telefono_Particular.OptionsColumn.AllowEdit = False
                GC_Telefono_Particular.OptionsColumn.FixedWidth = True
                GC_Telefono_Particular.ColumnEdit = RI_TxtEdit
                GC_Telefono_Particular.Visible = True
                GC_Telefono_Particular.Width = 100
                GC_Telefono_Particular.Caption = "T.Particular"
                GC_Telefono_Particular = Nothing
                CI += 1
                Dim GC_Telefono_Celular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Telefono_Celular.OptionsColumn.ShowInCustomizationForm = True
                GC_Telefono_Celular.OptionsColumn.AllowEdit = False
                GC_Telefono_Celular.OptionsColumn.FixedWidth = True
                GC_Telefono_Celular.ColumnEdit = RI_TxtEdit
                GC_Telefono_Celular.Visible = True
                GC_Telefono_Celular.Width = 100
                GC_Telefono_Celular.Caption = "T.Celular"
                GC_Telefono_Celular = Nothing
                CI += 1
                Dim GC_Telefono_Trabajo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Telefono_Trabajo.OptionsColumn.ShowInCustomizationForm = True
                GC_Telefono_Trabajo.OptionsColumn.AllowEdit = False
                GC_Telefono_Trabajo.OptionsColumn.FixedWidth = True
                GC_Telefono_Trabajo.ColumnEdit = RI_TxtEdit
                GC_Telefono_Trabajo.Visible = True
                GC_Telefono_Trabajo.Width = 100
                GC_Telefono_Trabajo.Caption = "T.Trabajo"
                GC_Telefono_Trabajo = Nothing
                CI += 1
                Dim GC_Localidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Localidad.OptionsColumn.ShowInCustomizationForm = True
                GC_Localidad.OptionsColumn.AllowEdit = False
                GC_Localidad.OptionsColumn.FixedWidth = True
                GC_Localidad.ColumnEdit = RI_TxtEdit
                GC_Localidad.Visible = True
                GC_Localidad.Width = 100
                ' Campos(7), the locality; Email at Campos(8) is the last field shown.
                GC_Localidad.Caption = "Localidad"
                GC_Localidad = Nothing
                CI += 1
                Dim GC_Email As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Email.OptionsColumn.ShowInCustomizationForm = True
                GC_Email.OptionsColumn.AllowEdit = False
                GC_Email.OptionsColumn.FixedWidth = True

                GC_Email.ColumnEdit = RI_TxtEdit
                GC_Email.Visible = True
                GC_Email.Width = 100
                GC_Email.Caption = "Email"
                GC_Email = Nothing
                CI += 1

                'DEPOSITOS
            Case "Depósitos"
                ' Depósitos, after the key: depot code, depot, address, locality, suspended flag.
                ' The flag uses RI_USUARIO_CREADOR, where True shows "0".
                Dim GC_Cod_Ubic As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(5). The code takes 100 pixels, the name 200, the address and
                ' locality 150 each, and the flag 44.
                GC_Cod_Ubic.OptionsColumn.ShowInCustomizationForm = True
                GC_Cod_Ubic.OptionsColumn.AllowEdit = False
                GC_Cod_Ubic.OptionsColumn.FixedWidth = True
                GC_Cod_Ubic.ColumnEdit = RI_TxtEdit
                GC_Cod_Ubic.Width = 100
                GC_Cod_Ubic.Caption = "Cód.Dep."
                GC_Cod_Ubic = Nothing
                CI += 1
                Dim GC_REFERENCIA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_REFERENCIA.OptionsColumn.ShowInCustomizationForm = True
                GC_REFERENCIA.OptionsColumn.AllowEdit = False
                GC_REFERENCIA.OptionsColumn.FixedWidth = True
                GC_REFERENCIA.ColumnEdit = RI_TxtEdit
                GC_REFERENCIA.Visible = True
                GC_REFERENCIA.Width = 200
                GC_REFERENCIA.Caption = "Depósito"
                GC_REFERENCIA = Nothing
                CI += 1
                Dim GC_DIRECCION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DIRECCION.OptionsColumn.ShowInCustomizationForm = True
                GC_DIRECCION.OptionsColumn.AllowEdit = False
                GC_DIRECCION.OptionsColumn.FixedWidth = True
                GC_DIRECCION.ColumnEdit = RI_TxtEdit
                GC_DIRECCION.Visible = True
                GC_DIRECCION.Width = 150
                GC_DIRECCION.Caption = "Dirección"
                GC_DIRECCION = Nothing
                CI += 1
                Dim GC_Localidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Localidad.OptionsColumn.ShowInCustomizationForm = True
                GC_Localidad.OptionsColumn.AllowEdit = False
                GC_Localidad.OptionsColumn.FixedWidth = True
                GC_Localidad.ColumnEdit = RI_TxtEdit
                GC_Localidad.Visible = True
                GC_Localidad.Width = 150
                GC_Localidad.Caption = "Localidad"
                GC_Localidad = Nothing
                CI += 1
                Dim GC_SUSPENDIDO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SUSPENDIDO.OptionsColumn.ShowInCustomizationForm = True
                GC_SUSPENDIDO.OptionsColumn.AllowEdit = False
                GC_SUSPENDIDO.OptionsColumn.FixedWidth = False
                GC_SUSPENDIDO.OptionsColumn.AllowSize = False
                GC_SUSPENDIDO.ColumnEdit = RI_USUARIO_CREADOR
                GC_SUSPENDIDO.Caption = "Susp."
                GC_SUSPENDIDO.Visible = True
                GC_SUSPENDIDO.Width = 44
                GC_SUSPENDIDO.MinWidth = 44
                GC_SUSPENDIDO = Nothing

                'PROVEEDORES:
            Case "Proveedores"
                ' Proveedores, after the key: supplier, contact, address, locality, work phone,
                ' mobile, fax, email, CUIT, active flag, observations. Clientes uses the same
                ' order.
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(11), twelve names with the key. The set widths add up to 200
                ' + 7 × 100 + 80 + 44 + 100 = 1124 pixels.
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = True
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                GC_NOMBRE.Width = 200
                GC_NOMBRE.Caption = "Proveedor"
                GC_NOMBRE = Nothing
                CI += 1
                Dim GC_CONTACTO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CONTACTO.OptionsColumn.ShowInCustomizationForm = True
                GC_CONTACTO.OptionsColumn.AllowEdit = False
                GC_CONTACTO.OptionsColumn.FixedWidth = True
                GC_CONTACTO.ColumnEdit = RI_TxtEdit
                GC_CONTACTO.Visible = True
                GC_CONTACTO.Width = 100
                GC_CONTACTO.Caption = "Contacto"
                GC_CONTACTO = Nothing
                CI += 1
                Dim GC_DIRECCION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DIRECCION.OptionsColumn.ShowInCustomizationForm = True
                GC_DIRECCION.OptionsColumn.AllowEdit = False
                GC_DIRECCION.OptionsColumn.FixedWidth = True
                GC_DIRECCION.ColumnEdit = RI_TxtEdit
                GC_DIRECCION.Visible = True
                GC_DIRECCION.Width = 100
                GC_DIRECCION.Caption = "Dirección"
                GC_DIRECCION = Nothing
                CI += 1
                Dim GC_LOCALIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_LOCALIDAD.OptionsColumn.ShowInCustomizationForm = True
                GC_LOCALIDAD.OptionsColumn.AllowEdit = False
                GC_LOCALIDAD.OptionsColumn.FixedWidth = True

                GC_LOCALIDAD.ColumnEdit = RI_TxtEdit
                GC_LOCALIDAD.Visible = True
                GC_LOCALIDAD.Width = 100
                GC_LOCALIDAD.Caption = "Localidad"
                GC_LOCALIDAD = Nothing
                CI += 1
                Dim GC_TEL_LABORAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TEL_LABORAL.OptionsColumn.ShowInCustomizationForm = True
                GC_TEL_LABORAL.OptionsColumn.AllowEdit = False
                GC_TEL_LABORAL.OptionsColumn.FixedWidth = True

                GC_TEL_LABORAL.ColumnEdit = RI_TxtEdit
                GC_TEL_LABORAL.Visible = True
                GC_TEL_LABORAL.Width = 100
                ' Campos(5) to Campos(7) are the work phone, mobile and fax, 100 pixels each.
                GC_TEL_LABORAL.Caption = "T.Laboral"
                GC_TEL_LABORAL = Nothing
                CI += 1

                Dim GC_Tel_Celular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Tel_Celular.OptionsColumn.ShowInCustomizationForm = True
                GC_Tel_Celular.OptionsColumn.AllowEdit = False
                GC_Tel_Celular.OptionsColumn.FixedWidth = True
                GC_Tel_Celular.ColumnEdit = RI_TxtEdit
                GC_Tel_Celular.Visible = True
                GC_Tel_Celular.Width = 100
                GC_Tel_Celular.Caption = "T.Celular"
                GC_Tel_Celular = Nothing
                CI += 1
                Dim GC_Fax As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Fax.OptionsColumn.ShowInCustomizationForm = True
                GC_Fax.OptionsColumn.AllowEdit = False
                GC_Fax.OptionsColumn.FixedWidth = True
                GC_Fax.ColumnEdit = RI_TxtEdit
                GC_Fax.Visible = True
                GC_Fax.Width = 100
                GC_Fax.Caption = "Fax"
                GC_Fax = Nothing
                CI += 1
                Dim GC_EMAIL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EMAIL.OptionsColumn.ShowInCustomizationForm = True
                GC_EMAIL.OptionsColumn.AllowEdit = False
                GC_EMAIL.OptionsColumn.FixedWidth = True

                GC_EMAIL.ColumnEdit = RI_TxtEdit
                GC_EMAIL.Visible = True
                GC_EMAIL.Width = 100
                GC_EMAIL.Caption = "Email"
                GC_EMAIL = Nothing
                CI += 1
                Dim GC_CUIT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CUIT.OptionsColumn.ShowInCustomizationForm = True
                GC_CUIT.OptionsColumn.AllowEdit = False
                GC_CUIT.OptionsColumn.FixedWidth = True
                GC_CUIT.ColumnEdit = RI_TxtEdit
                GC_CUIT.Visible = True
                ' Campos(9), the CUIT, narrower than its neighbours at 80 pixels.
                GC_CUIT.Width = 80
                GC_CUIT.Caption = "CUIT"
                GC_CUIT = Nothing
                CI += 1
                Dim GC_ACT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ACT.OptionsColumn.ShowInCustomizationForm = True
                GC_ACT.OptionsColumn.AllowEdit = False
                GC_ACT.OptionsColumn.FixedWidth = False
                GC_ACT.OptionsColumn.AllowSize = False
                ' The header shows only image 3 from imageList1. With no Caption set, that image
                ' is the column's only label.
                GC_ACT.OptionsColumn.ShowCaption = False
                GC_ACT.ColumnEdit = RI_ACTIVO
                ' Campos(10), the active flag read through RI_ACTIVO. Clientes configures its
                ' Campos(10) with identical settings.
                GC_ACT.ImageIndex = 3
                GC_ACT.Visible = True
                GC_ACT.Width = 44
                GC_ACT.MinWidth = 44
                GC_ACT = Nothing
                CI += 1
                Dim GC_OBS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OBS.Visible = True
                GC_OBS.OptionsColumn.ShowInCustomizationForm = True
                GC_OBS.OptionsColumn.AllowEdit = False
                GC_OBS.OptionsColumn.FixedWidth = True
                GC_OBS.OptionsColumn.AllowSize = True
                ' Observations use the memo editor so multi-line text shows in full together with
                ' RowAutoHeight. AllowSize True lets the user widen the column even with
                ' FixedWidth on.
                GC_OBS.ColumnEdit = RI_MemoEdit
                GC_OBS.Visible = True
                ' Campos(11), the last Proveedores field.
                GC_OBS.Width = 100
                GC_OBS.Caption = "Observaciones"
                GC_OBS = Nothing

                '-----ARTICULOS:
            Case "Articulos"
                ' Articulos has 16 fields after the key: code, item, description, supplier, rubro,
                ' unit, brand, model, location, real stock, sale price, subrubro, last cost date,
                ' web flag, removed flag, kardex flag.
                Dim GC_CODIGO_ART As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Articulos walks Campos(1) to Campos(16), so CreateCampos must return
                ' seventeen names. The twelve text and amount columns before the date are 100
                ' pixels each.
                GC_CODIGO_ART.OptionsColumn.ShowInCustomizationForm = True
                GC_CODIGO_ART.OptionsColumn.AllowEdit = False
                GC_CODIGO_ART.OptionsColumn.FixedWidth = True
                GC_CODIGO_ART.ColumnEdit = RI_TxtEdit
                GC_CODIGO_ART.Width = 100
                GC_CODIGO_ART.Caption = "Código"
                GC_CODIGO_ART = Nothing
                CI += 1

                Dim GC_ITEM As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ITEM.OptionsColumn.ShowInCustomizationForm = True
                GC_ITEM.OptionsColumn.AllowEdit = False
                GC_ITEM.OptionsColumn.FixedWidth = True
                GC_ITEM.ColumnEdit = RI_TxtEdit
                GC_ITEM.Visible = True
                GC_ITEM.Width = 100
                GC_ITEM.Caption = "Item"
                GC_ITEM = Nothing
                CI += 1
                Dim GC_DESCRIPCION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DESCRIPCION.OptionsColumn.ShowInCustomizationForm = True
                GC_DESCRIPCION.OptionsColumn.AllowEdit = False
                GC_DESCRIPCION.OptionsColumn.FixedWidth = True
                GC_DESCRIPCION.ColumnEdit = RI_TxtEdit
                GC_DESCRIPCION.Visible = True
                GC_DESCRIPCION.Width = 100
                GC_DESCRIPCION.Caption = "Descripción"
                GC_DESCRIPCION = Nothing
                CI += 1

                Dim GC_PROV As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PROV.OptionsColumn.ShowInCustomizationForm = True
                GC_PROV.OptionsColumn.AllowEdit = False
                GC_PROV.OptionsColumn.FixedWidth = True
                GC_PROV.ColumnEdit = RI_TxtEdit
                GC_PROV.Visible = True
                GC_PROV.Width = 100
                GC_PROV.Caption = "Proveedor"
                GC_PROV = Nothing
                CI += 1

                Dim GC_Rubro As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Rubro.OptionsColumn.ShowInCustomizationForm = True
                GC_Rubro.OptionsColumn.AllowEdit = False
                GC_Rubro.OptionsColumn.FixedWidth = True
                GC_Rubro.ColumnEdit = RI_TxtEdit
                GC_Rubro.Visible = True
                GC_Rubro.Width = 100
                ' Campos(5), the rubro. Its subrubro comes later, at Campos(12), after the stock
                ' and price columns.
                GC_Rubro.Caption = "Rubro"
                GC_Rubro = Nothing
                CI += 1

                Dim GC_Medida As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Medida.OptionsColumn.ShowInCustomizationForm = True
                GC_Medida.OptionsColumn.AllowEdit = False
                GC_Medida.OptionsColumn.FixedWidth = True
                GC_Medida.ColumnEdit = RI_TxtEdit
                GC_Medida.Visible = True
                GC_Medida.Width = 100
                GC_Medida.Caption = "Unid.Med."
                GC_Medida = Nothing
                CI += 1

                Dim GC_Marca As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Marca.OptionsColumn.ShowInCustomizationForm = True
                GC_Marca.OptionsColumn.AllowEdit = False
                GC_Marca.OptionsColumn.FixedWidth = True
                GC_Marca.ColumnEdit = RI_TxtEdit
                GC_Marca.Visible = True
                GC_Marca.Width = 100
                GC_Marca.Caption = "Marca"
                GC_Marca = Nothing
                CI += 1

                Dim GC_Modelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Modelo.OptionsColumn.ShowInCustomizationForm = True
                GC_Modelo.OptionsColumn.AllowEdit = False
                GC_Modelo.OptionsColumn.FixedWidth = True
                GC_Modelo.ColumnEdit = RI_TxtEdit
                GC_Modelo.Visible = True
                GC_Modelo.Width = 100
                GC_Modelo.Caption = "Modelo"
                GC_Modelo = Nothing
                CI += 1

                Dim GC_COD_UBIC As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_COD_UBIC.OptionsColumn.ShowInCustomizationForm = True
                GC_COD_UBIC.OptionsColumn.AllowEdit = False
                GC_COD_UBIC.OptionsColumn.FixedWidth = True
                GC_COD_UBIC.ColumnEdit = RI_TxtEdit
                GC_COD_UBIC.Visible = True
                GC_COD_UBIC.Width = 100
                GC_COD_UBIC.Caption = "Ubicación"
                GC_COD_UBIC = Nothing
                CI += 1


                Dim GC_EXIST As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EXIST.OptionsColumn.ShowInCustomizationForm = True
                GC_EXIST.OptionsColumn.AllowEdit = False
                GC_EXIST.OptionsColumn.FixedWidth = True

                ' Stock uses the money editor, so quantities also show with two decimals.
                GC_EXIST.ColumnEdit = RI_Euros
                GC_EXIST.Visible = True
                GC_EXIST.Width = 100
                ' Campos(10). Under a culture with a dot decimal and a comma group separator, a
                ' stock of 12 shows as 12.00 and 1500.5 as 1,500.50.
                GC_EXIST.Caption = "Exist.Real"
                GC_EXIST = Nothing
                CI += 1

                Dim GC_PV As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PV.OptionsColumn.ShowInCustomizationForm = True
                GC_PV.OptionsColumn.AllowEdit = False
                GC_PV.OptionsColumn.FixedWidth = True
                GC_PV.ColumnEdit = RI_Euros
                GC_PV.Visible = True
                GC_PV.Width = 100
                ' Campos(11), the sale price, in the same RI_Euros format.
                GC_PV.Caption = "P.Venta"
                GC_PV = Nothing
                CI += 1

                Dim GC_SUBRUBRO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SUBRUBRO.OptionsColumn.ShowInCustomizationForm = True
                GC_SUBRUBRO.OptionsColumn.AllowEdit = False
                GC_SUBRUBRO.OptionsColumn.FixedWidth = True
                GC_SUBRUBRO.ColumnEdit = RI_TxtEdit
                GC_SUBRUBRO.Visible = True
                GC_SUBRUBRO.Width = 100
                GC_SUBRUBRO.Caption = "Subrubro"
                GC_SUBRUBRO = Nothing
                CI += 1


                Dim GC_ultcosto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ultcosto.OptionsColumn.ShowInCustomizationForm = True
                GC_ultcosto.OptionsColumn.AllowEdit = False
                GC_ultcosto.ColumnEdit = RI_Fecha
                GC_ultcosto.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ultcosto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ultcosto.Width = 90
                ' Campos(13), a plain date with any time part hidden, 90 pixels and not resizable.
                GC_ultcosto.Caption = "F.Ult.Costo"
                GC_ultcosto.OptionsColumn.AllowSize = False
                GC_ultcosto = Nothing
                CI += 1

                Dim GC_WEB As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_WEB.OptionsColumn.ShowInCustomizationForm = True
                GC_WEB.OptionsColumn.AllowEdit = False
                GC_WEB.OptionsColumn.FixedWidth = False
                GC_WEB.OptionsColumn.AllowSize = False
                GC_WEB.ColumnEdit = RI_CHEQUE_ACREDITADO
                ' Campos(14). Unlike the Act. column of Proveedores, ShowCaption stays on here, so
                ' the header shows image 3 from imageList1 together with the text Web.
                GC_WEB.ImageIndex = 3
                GC_WEB.Caption = "Web"
                GC_WEB.Visible = True
                GC_WEB.Width = 60
                GC_WEB.MinWidth = 60
                GC_WEB = Nothing
                CI += 1
                Dim GC_BAJA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_BAJA.OptionsColumn.ShowInCustomizationForm = True
                GC_BAJA.OptionsColumn.AllowEdit = False
                GC_BAJA.OptionsColumn.FixedWidth = False
                GC_BAJA.OptionsColumn.AllowSize = False
                ' Campos(15). Removal uses RI_SEGURO, so a stored True shows image 0, while Kardex
                ' after it uses RI_USUARIO_SU and shows True with image 1.
                GC_BAJA.ColumnEdit = RI_SEGURO
                GC_BAJA.ImageIndex = 3
                GC_BAJA.Caption = "Baja"
                GC_BAJA.Visible = True
                GC_BAJA.Width = 44
                GC_BAJA.MinWidth = 44
                GC_BAJA = Nothing
                CI += 1
                Dim GC_KARDEX As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_KARDEX.OptionsColumn.ShowInCustomizationForm = True
                GC_KARDEX.OptionsColumn.AllowEdit = False
                GC_KARDEX.OptionsColumn.FixedWidth = False
                GC_KARDEX.OptionsColumn.AllowSize = False
                GC_KARDEX.ColumnEdit = RI_USUARIO_SU
                GC_KARDEX.ImageIndex = 3
                GC_KARDEX.Caption = "Kardex"
                GC_KARDEX.Visible = True
                ' Campos(16), the last Articulos field, 70 pixels with a matching MinWidth. Set
                ' widths total 1200 + 90 + 60 + 44 + 70 = 1464 pixels.
                GC_KARDEX.Width = 70
                GC_KARDEX.MinWidth = 70
                GC_KARDEX = Nothing
            ' Clientes uses the same field order and widths as Proveedores, with the caption
            ' Cliente on the name.
            Case "Clientes"
                ' Campos(1). Both this list and that of Proveedores must put the name first and
                ' the observations last, at Campos(11), for this block to line up.
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = True
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                GC_NOMBRE.Width = 200
                GC_NOMBRE.Caption = "Cliente"
                GC_NOMBRE = Nothing
                CI += 1
                Dim GC_CONTACTO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CONTACTO.OptionsColumn.ShowInCustomizationForm = True
                GC_CONTACTO.OptionsColumn.AllowEdit = False
                GC_CONTACTO.OptionsColumn.FixedWidth = True
                GC_CONTACTO.ColumnEdit = RI_TxtEdit
                GC_CONTACTO.Visible = True
                GC_CONTACTO.Width = 100
                GC_CONTACTO.Caption = "Contacto"
                GC_CONTACTO = Nothing
                CI += 1
                Dim GC_DIRECCION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DIRECCION.OptionsColumn.ShowInCustomizationForm = True
                GC_DIRECCION.OptionsColumn.AllowEdit = False
                GC_DIRECCION.OptionsColumn.FixedWidth = True
                GC_DIRECCION.ColumnEdit = RI_TxtEdit
                GC_DIRECCION.Visible = True
                GC_DIRECCION.Width = 100
                GC_DIRECCION.Caption = "Dirección"
                GC_DIRECCION = Nothing
                CI += 1
                Dim GC_LOCALIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_LOCALIDAD.OptionsColumn.ShowInCustomizationForm = True
                GC_LOCALIDAD.OptionsColumn.AllowEdit = False
                GC_LOCALIDAD.OptionsColumn.FixedWidth = True

                GC_LOCALIDAD.ColumnEdit = RI_TxtEdit
                GC_LOCALIDAD.Visible = True
                GC_LOCALIDAD.Width = 100
                GC_LOCALIDAD.Caption = "Localidad"
                GC_LOCALIDAD = Nothing
                CI += 1
                Dim GC_TEL_LABORAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TEL_LABORAL.OptionsColumn.ShowInCustomizationForm = True
                GC_TEL_LABORAL.OptionsColumn.AllowEdit = False
                GC_TEL_LABORAL.OptionsColumn.FixedWidth = True

                GC_TEL_LABORAL.ColumnEdit = RI_TxtEdit
                GC_TEL_LABORAL.Visible = True
                GC_TEL_LABORAL.Width = 100
                GC_TEL_LABORAL.Caption = "T.Laboral"
                GC_TEL_LABORAL = Nothing
                CI += 1

                Dim GC_Tel_Celular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Tel_Celular.OptionsColumn.ShowInCustomizationForm = True
                GC_Tel_Celular.OptionsColumn.AllowEdit = False
                GC_Tel_Celular.OptionsColumn.FixedWidth = True

                GC_Tel_Celular.ColumnEdit = RI_TxtEdit
                GC_Tel_Celular.Visible = True
                GC_Tel_Celular.Width = 100
                GC_Tel_Celular.Caption = "T.Celular"
                GC_Tel_Celular = Nothing
                CI += 1
                Dim GC_Fax As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Fax.OptionsColumn.ShowInCustomizationForm = True
                GC_Fax.OptionsColumn.AllowEdit = False
                GC_Fax.OptionsColumn.FixedWidth = True
                GC_Fax.ColumnEdit = RI_TxtEdit
                GC_Fax.Visible = True
                GC_Fax.Width = 100
                GC_Fax.Caption = "Fax"
                GC_Fax = Nothing
                CI += 1
                Dim GC_EMAIL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EMAIL.OptionsColumn.ShowInCustomizationForm = True
                GC_EMAIL.OptionsColumn.AllowEdit = False
                GC_EMAIL.OptionsColumn.FixedWidth = True
                GC_EMAIL.ColumnEdit = RI_TxtEdit
                GC_EMAIL.Visible = True
                GC_EMAIL.Width = 100
                GC_EMAIL.Caption = "Email"
                GC_EMAIL = Nothing
                CI += 1
                Dim GC_CUIT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CUIT.OptionsColumn.ShowInCustomizationForm = True
                GC_CUIT.OptionsColumn.AllowEdit = False
                GC_CUIT.OptionsColumn.FixedWidth = True
                GC_CUIT.ColumnEdit = RI_TxtEdit
                GC_CUIT.Visible = True
                GC_CUIT.Width = 80
                GC_CUIT.Caption = "CUIT"
                GC_CUIT = Nothing
                CI += 1
                Dim GC_ACT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ACT.OptionsColumn.ShowInCustomizationForm = True
                GC_ACT.OptionsColumn.AllowEdit = False
                GC_ACT.OptionsColumn.FixedWidth = False
                GC_ACT.OptionsColumn.AllowSize = False
                GC_ACT.OptionsColumn.ShowCaption = False

                GC_ACT.ColumnEdit = RI_ACTIVO
                GC_ACT.ImageIndex = 3
                GC_ACT.Visible = True
                GC_ACT.Width = 44
                GC_ACT.MinWidth = 44
                GC_ACT = Nothing
                CI += 1
                Dim GC_OBS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OBS.Visible = True
                GC_OBS.OptionsColumn.ShowInCustomizationForm = True
                GC_OBS.OptionsColumn.AllowEdit = False
                GC_OBS.OptionsColumn.FixedWidth = True
                GC_OBS.OptionsColumn.AllowSize = True
                GC_OBS.ColumnEdit = RI_MemoEdit
                GC_OBS.Visible = True
                GC_OBS.Width = 100
                GC_OBS.Caption = "Observaciones"
                GC_OBS = Nothing


                'BANCOS
            Case "Bancos"
                ' Bancos has two fields after the key: the bank name, then a field captioned
                ' Localidad.
                Dim GC_Banco As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) and Campos(2), at 200 and 300 pixels. Any further Bancos field keeps
                ' the view's defaults.
                GC_Banco.OptionsColumn.ShowInCustomizationForm = True
                GC_Banco.OptionsColumn.AllowEdit = False
                GC_Banco.OptionsColumn.FixedWidth = True
                GC_Banco.ColumnEdit = RI_TxtEdit
                GC_Banco.Width = 200
                GC_Banco.Caption = "Banco"
                GC_Banco = Nothing
                CI += 1
                Dim GC_Direccion As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Direccion.OptionsColumn.ShowInCustomizationForm = True
                GC_Direccion.OptionsColumn.AllowEdit = False
                GC_Direccion.OptionsColumn.FixedWidth = True
                GC_Direccion.ColumnEdit = RI_TxtEdit
                GC_Direccion.Visible = True
                GC_Direccion.Width = 300
                GC_Direccion.Caption = "Localidad"
                GC_Direccion = Nothing
                'FIN BANCOS

            Case "Monedas"
                ' Monedas, after the key: currency, symbol, exchange rate. The rate uses RI_Euros
                ' and so shows two decimals.
                Dim GC_Moneda As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(3): name, symbol and rate, at 200, 100 and 100 pixels.
                GC_Moneda.OptionsColumn.ShowInCustomizationForm = True
                GC_Moneda.OptionsColumn.AllowEdit = False
                GC_Moneda.OptionsColumn.FixedWidth = True
                GC_Moneda.ColumnEdit = RI_TxtEdit
                GC_Moneda.Width = 200
                GC_Moneda.Caption = "Moneda"
                GC_Moneda = Nothing
                CI += 1
                Dim GC_Sim_Mon As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Sim_Mon.OptionsColumn.ShowInCustomizationForm = True
                GC_Sim_Mon.OptionsColumn.AllowEdit = False
                GC_Sim_Mon.OptionsColumn.FixedWidth = True
                GC_Sim_Mon.ColumnEdit = RI_TxtEdit
                GC_Sim_Mon.Visible = True
                GC_Sim_Mon.Width = 100
                GC_Sim_Mon.Caption = "Símbolo"
                GC_Sim_Mon = Nothing
                CI += 1
                Dim GC_Cotizacion As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Cotizacion.OptionsColumn.ShowInCustomizationForm = True
                GC_Cotizacion.OptionsColumn.AllowEdit = False
                GC_Cotizacion.OptionsColumn.FixedWidth = True
                ' Campos(3). With RI_Euros a rate of 1234.5678 shows as 1,234.57 under a
                ' dot-decimal culture, so only two decimals of the stored rate are visible.
                GC_Cotizacion.ColumnEdit = RI_Euros
                GC_Cotizacion.Visible = True
                GC_Cotizacion.Width = 100
                GC_Cotizacion.Caption = "Cotización"
                GC_Cotizacion = Nothing


                'inicio altrquiler

            Case "Alquileres"
                ' Alquileres, after the key: plan number, start date, due date, client, bill-to,
                ' observations, open flag (RI_ACTIVO), reading date, reading
                ' (RI_USUARIO_PRINCIPAL, integers 0 to 3).
                Dim GC_NROPLAN As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Alquileres walks Campos(1) to Campos(9), ten names with the key. The
                ' plan number is text but centred and locked at 90 pixels like a date.
                GC_NROPLAN.OptionsColumn.ShowInCustomizationForm = True
                GC_NROPLAN.OptionsColumn.AllowEdit = False

                GC_NROPLAN.ColumnEdit = RI_TxtEdit
                GC_NROPLAN.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPLAN.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPLAN.Width = 90
                GC_NROPLAN.Caption = "Nro.Plan"
                GC_NROPLAN.OptionsColumn.AllowSize = False
                GC_NROPLAN = Nothing
                CI += 1


                Dim GC_fecalta As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecalta.OptionsColumn.ShowInCustomizationForm = True
                GC_fecalta.OptionsColumn.AllowEdit = False

                ' Campos(2) and Campos(3) are the start and due dates, both through RI_Fecha.
                GC_fecalta.ColumnEdit = RI_Fecha
                GC_fecalta.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecalta.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecalta.Width = 90
                GC_fecalta.Caption = "F.Alta"
                GC_fecalta.OptionsColumn.AllowSize = False
                GC_fecalta = Nothing
                CI += 1

                Dim GC_fecvenc As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecvenc.OptionsColumn.ShowInCustomizationForm = True
                GC_fecvenc.OptionsColumn.AllowEdit = False

                GC_fecvenc.ColumnEdit = RI_Fecha
                GC_fecvenc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecvenc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecvenc.Width = 90
                GC_fecvenc.Caption = "F.Venc."
                GC_fecvenc.OptionsColumn.AllowSize = False
                GC_fecvenc = Nothing
                CI += 1


                Dim GC_Cliente As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Cliente.Visible = True
                GC_Cliente.OptionsColumn.ShowInCustomizationForm = True
                GC_Cliente.OptionsColumn.AllowEdit = False
                GC_Cliente.OptionsColumn.FixedWidth = True
                ' Campos(4). The client and bill-to columns, like the observations, pair
                ' FixedWidth with AllowSize True, so only the user changes their 100-pixel width.
                GC_Cliente.OptionsColumn.AllowSize = True
                GC_Cliente.ColumnEdit = RI_TxtEdit
                GC_Cliente.Visible = True
                GC_Cliente.Width = 100
                GC_Cliente.Caption = "Cliente"
                GC_Cliente = Nothing
                CI += 1


                Dim GC_Facturara As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Facturara.Visible = True
                GC_Facturara.OptionsColumn.ShowInCustomizationForm = True
                GC_Facturara.OptionsColumn.AllowEdit = False
                GC_Facturara.OptionsColumn.FixedWidth = True
                GC_Facturara.OptionsColumn.AllowSize = True
                GC_Facturara.ColumnEdit = RI_TxtEdit
                GC_Facturara.Visible = True
                GC_Facturara.Width = 100
                GC_Facturara.Caption = "Facturar A"
                GC_Facturara = Nothing
                CI += 1


                Dim GC_OBS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OBS.Visible = True
                GC_OBS.OptionsColumn.ShowInCustomizationForm = True
                GC_OBS.OptionsColumn.AllowEdit = False
                GC_OBS.OptionsColumn.FixedWidth = True
                GC_OBS.OptionsColumn.AllowSize = True
                GC_OBS.ColumnEdit = RI_MemoEdit
                GC_OBS.Visible = True
                GC_OBS.Width = 100
                GC_OBS.Caption = "Observaciones"
                GC_OBS = Nothing
                CI += 1


                Dim GC_Abierto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Abierto.OptionsColumn.ShowInCustomizationForm = True
                GC_Abierto.OptionsColumn.AllowEdit = False
                GC_Abierto.OptionsColumn.FixedWidth = True
                GC_Abierto.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Abierto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' Campos(7). With RI_ACTIVO a stored True shows "1" with image 0. This flag is 60
                ' pixels rather than the 44 used for most flags.
                GC_Abierto.ColumnEdit = RI_ACTIVO
                GC_Abierto.Width = 60
                GC_Abierto.OptionsColumn.AllowSize = False
                GC_Abierto.Caption = "Abierto"
                GC_Abierto = Nothing
                CI += 1
                Dim GC_FLECT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FLECT.OptionsColumn.ShowInCustomizationForm = True
                GC_FLECT.OptionsColumn.AllowEdit = False
                ' Campos(8), a date whose header also carries an image.
                GC_FLECT.ColumnEdit = RI_Fecha
                GC_FLECT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FLECT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FLECT.Width = 90
                ' The header shows image 0 from imageList1 next to the caption.
                GC_FLECT.ImageIndex = 0
                GC_FLECT.Caption = "F.Lect."
                GC_FLECT.OptionsColumn.AllowSize = False
                GC_FLECT = Nothing
                CI += 1

                Dim GC_LECT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_LECT.OptionsColumn.ShowInCustomizationForm = True
                GC_LECT.OptionsColumn.AllowEdit = False
                GC_LECT.OptionsColumn.FixedWidth = True
                GC_LECT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_LECT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(9), the last Alquileres field. A reading of 2 shows the text 2 with image
                ' 5 from imageList3.
                GC_LECT.ColumnEdit = RI_USUARIO_PRINCIPAL
                GC_LECT.Width = 60
                GC_LECT.OptionsColumn.AllowSize = False
                GC_LECT.Caption = "Lectura"
                GC_LECT = Nothing
                'FIN ALQUILER

            Case "Entidades"
                ' Entidades, after the key: entity, contact, address, locality, work phone,
                ' mobile, fax, email, CUIT, Act. flag, observations, T.Entidad, C.Entidad,
                ' Tip.Ent.
                Dim GC_ENTIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Entidades walks Campos(1) to Campos(14), fifteen names with the key.
                ' Its first nine fields follow the same order as in Proveedores and Clientes.
                GC_ENTIDAD.OptionsColumn.ShowInCustomizationForm = True
                GC_ENTIDAD.OptionsColumn.AllowEdit = False
                GC_ENTIDAD.OptionsColumn.FixedWidth = True
                GC_ENTIDAD.ColumnEdit = RI_TxtEdit
                GC_ENTIDAD.Width = 200
                GC_ENTIDAD.Caption = "Entidad"
                GC_ENTIDAD = Nothing

                CI += 1

                Dim GC_Contacto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Contacto.OptionsColumn.ShowInCustomizationForm = True
                GC_Contacto.OptionsColumn.AllowEdit = False
                GC_Contacto.OptionsColumn.FixedWidth = True
                GC_Contacto.ColumnEdit = RI_TxtEdit
                GC_Contacto.Visible = True
                GC_Contacto.Width = 100
                GC_Contacto.Caption = "Contacto"
                GC_Contacto = Nothing
                CI += 1
                Dim GC_Direccion As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Direccion.OptionsColumn.ShowInCustomizationForm = True
                GC_Direccion.OptionsColumn.AllowEdit = False
                GC_Direccion.OptionsColumn.FixedWidth = True

                GC_Direccion.ColumnEdit = RI_TxtEdit

                GC_Direccion.Visible = True
                GC_Direccion.Width = 100
                GC_Direccion.Caption = "Dirección"
                GC_Direccion = Nothing

                CI += 1
                Dim GC_Localidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Localidad.OptionsColumn.ShowInCustomizationForm = True
                GC_Localidad.OptionsColumn.AllowEdit = False
                GC_Localidad.OptionsColumn.FixedWidth = True
                GC_Localidad.ColumnEdit = RI_TxtEdit
                GC_Localidad.Visible = True
                GC_Localidad.Width = 100
                GC_Localidad.Caption = "Localidad"
                GC_Localidad = Nothing

                CI += 1
                Dim GC_TEL_LABORAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TEL_LABORAL.OptionsColumn.ShowInCustomizationForm = True
                GC_TEL_LABORAL.OptionsColumn.AllowEdit = False
                GC_TEL_LABORAL.OptionsColumn.FixedWidth = True
                GC_TEL_LABORAL.ColumnEdit = RI_TxtEdit
                GC_TEL_LABORAL.Visible = True
                GC_TEL_LABORAL.Width = 100
                ' Campos(5), the work phone. Campos(6) and Campos(7) are mobile and fax.
                GC_TEL_LABORAL.Caption = "T.Laboral"
                GC_TEL_LABORAL = Nothing

                CI += 1
                Dim GC_Telefono_Celular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Telefono_Celular.OptionsColumn.ShowInCustomizationForm = True
                GC_Telefono_Celular.OptionsColumn.AllowEdit = False
                GC_Telefono_Celular.OptionsColumn.FixedWidth = True
                GC_Telefono_Celular.ColumnEdit = RI_TxtEdit
                GC_Telefono_Celular.Visible = True
                GC_Telefono_Celular.Width = 100
                GC_Telefono_Celular.Caption = "T.Celular"
                GC_Telefono_Celular = Nothing
                CI += 1
                Dim GC_Fax As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Fax.OptionsColumn.ShowInCustomizationForm = True
                GC_Fax.OptionsColumn.AllowEdit = False
                GC_Fax.OptionsColumn.FixedWidth = True
                GC_Fax.ColumnEdit = RI_TxtEdit
                GC_Fax.Visible = True
                GC_Fax.Width = 100
                GC_Fax.Caption = "Fax"
                GC_Fax = Nothing
                CI += 1
                Dim GC_Email As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Email.OptionsColumn.ShowInCustomizationForm = True
                GC_Email.OptionsColumn.AllowEdit = False
                GC_Email.OptionsColumn.FixedWidth = True
                GC_Email.ColumnEdit = RI_TxtEdit
                GC_Email.Visible = True
                GC_Email.Width = 100
                GC_Email.Caption = "Email"
                GC_Email = Nothing
                CI += 1
                Dim GC_CUIT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CUIT.OptionsColumn.ShowInCustomizationForm = True
                GC_CUIT.OptionsColumn.AllowEdit = False
                GC_CUIT.OptionsColumn.FixedWidth = True
                GC_CUIT.ColumnEdit = RI_TxtEdit
                GC_CUIT.Visible = True
                GC_CUIT.Width = 80
                GC_CUIT.Caption = "CUIT"
                GC_CUIT = Nothing
                CI += 1

                Dim GC_SUSPENDIDO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SUSPENDIDO.OptionsColumn.ShowInCustomizationForm = True
                GC_SUSPENDIDO.OptionsColumn.AllowEdit = False
                GC_SUSPENDIDO.OptionsColumn.FixedWidth = True
                GC_SUSPENDIDO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_SUSPENDIDO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                ' Campos(10). Here the active flag goes through RI_USUARIO_CREADOR, not RI_ACTIVO
                ' as in Proveedores and Clientes, so a stored True shows "0" with image 3 in
                ' Entidades but "1" with image 0 there.
                GC_SUSPENDIDO.ColumnEdit = RI_USUARIO_CREADOR
                GC_SUSPENDIDO.Width = 60
                GC_SUSPENDIDO.OptionsColumn.AllowSize = False
                ' This flag keeps a visible caption, Act., and is 60 pixels wide, unlike the
                ' image-only 44-pixel header of the Proveedores flag.
                GC_SUSPENDIDO.Caption = "Act."
                GC_SUSPENDIDO = Nothing
                CI += 1
                Dim GC_OBS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OBS.Visible = True
                GC_OBS.OptionsColumn.ShowInCustomizationForm = True
                GC_OBS.OptionsColumn.AllowEdit = False
                GC_OBS.OptionsColumn.FixedWidth = True
                GC_OBS.OptionsColumn.AllowSize = True
                GC_OBS.ColumnEdit = RI_MemoEdit
                GC_OBS.Visible = True
                GC_OBS.Width = 100
                GC_OBS.Caption = "Observaciones"
                GC_OBS = Nothing
                CI += 1

                Dim GC_RE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_RE.OptionsColumn.ShowInCustomizationForm = True
                GC_RE.OptionsColumn.AllowEdit = False
                GC_RE.OptionsColumn.FixedWidth = True
                GC_RE.ColumnEdit = RI_TxtEdit
                GC_RE.Visible = True
                GC_RE.Width = 100
                ' Campos(12) to Campos(14) follow the observations: T.Entidad and C.Entidad at 100
                ' pixels, Tip.Ent. at 80.
                GC_RE.Caption = "T.Entidad"
                GC_RE = Nothing
                CI += 1

                Dim GC_Categoria As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Categoria.OptionsColumn.ShowInCustomizationForm = True
                GC_Categoria.OptionsColumn.AllowEdit = False
                GC_Categoria.OptionsColumn.FixedWidth = True
                GC_Categoria.ColumnEdit = RI_TxtEdit
                GC_Categoria.Visible = True
                GC_Categoria.Width = 100
                GC_Categoria.Caption = "C.Entidad"
                GC_Categoria = Nothing
                CI += 1
                Dim GC_EntRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EntRE.OptionsColumn.ShowInCustomizationForm = True
                GC_EntRE.OptionsColumn.AllowEdit = False
                GC_EntRE.OptionsColumn.FixedWidth = True
                GC_EntRE.ColumnEdit = RI_TxtEdit
                GC_EntRE.Visible = True
                GC_EntRE.Width = 80
                GC_EntRE.Caption = "Tip.Ent."
                GC_EntRE = Nothing

            Case "Vehículos Estructura"
                ' Solo estos 3 campos son obligatorios aca, en este ORDEN:
                Dim GC_Marca As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(3), each 200 pixels. Any further field in the list is left
                ' as the view created it.
                GC_Marca.OptionsColumn.ShowInCustomizationForm = True
                GC_Marca.OptionsColumn.AllowEdit = False
                GC_Marca.OptionsColumn.FixedWidth = True
                GC_Marca.ColumnEdit = RI_TxtEdit
                GC_Marca.Width = 200
                GC_Marca.Caption = "Marca"
                GC_Marca = Nothing


                CI += 1
                Dim GC_Modelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Modelo.OptionsColumn.ShowInCustomizationForm = True
                GC_Modelo.OptionsColumn.AllowEdit = False
                GC_Modelo.OptionsColumn.FixedWidth = True
                GC_Modelo.ColumnEdit = RI_TxtEdit
                GC_Modelo.Width = 200
                GC_Modelo.Caption = "Modelo"
                GC_Modelo = Nothing


                CI += 1

                Dim GC_Version As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Version.OptionsColumn.ShowInCustomizationForm = True
                GC_Version.OptionsColumn.AllowEdit = False
                GC_Version.OptionsColumn.FixedWidth = True
                GC_Version.ColumnEdit = RI_TxtEdit
                GC_Version.Width = 200
                GC_Version.Caption = "Versión"
                GC_Version = Nothing

            ' Vehículos, after the key: plate or VIN, vehicle, colour, year, chassis.
            Case "Vehículos"
                ' Campos(1). Vehículos walks Campos(1) to Campos(5), six names with the key.
                Dim GC_PATENTE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTE.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTE.OptionsColumn.AllowEdit = False
                GC_PATENTE.ColumnEdit = RI_TxtEdit
                GC_PATENTE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.Width = 90
                GC_PATENTE.Caption = "Pat./VIN"
                GC_PATENTE.OptionsColumn.AllowSize = False
                ' An orange background with WhiteSmoke text marks the plate in every table that
                ' shows it. Presupuestos sets only the background.
                GC_PATENTE.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTE.AppearanceCell.ForeColor = Color.WhiteSmoke
                GC_PATENTE = Nothing


                CI += 1
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = True
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                ' Campos(2), the vehicle, 300 pixels.
                GC_NOMBRE.Width = 300
                GC_NOMBRE.Caption = "Vehículo"
                GC_NOMBRE = Nothing


                CI += 1
                Dim GC_COLOR As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_COLOR.OptionsColumn.ShowInCustomizationForm = True
                GC_COLOR.OptionsColumn.AllowEdit = False
                GC_COLOR.OptionsColumn.FixedWidth = True
                GC_COLOR.ColumnEdit = RI_TxtEdit
                ' Campos(3), the colour, 120 pixels.
                GC_COLOR.Width = 120
                GC_COLOR.Caption = "Color"
                GC_COLOR = Nothing


                CI += 1
                Dim GC_ANIO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ANIO.OptionsColumn.ShowInCustomizationForm = True
                GC_ANIO.OptionsColumn.AllowEdit = False
                GC_ANIO.OptionsColumn.FixedWidth = True

                ' Year uses the numeric editor with no format string, so it shows as a plain
                ' number.
                GC_ANIO.ColumnEdit = RI_CalcEdit
                GC_ANIO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ANIO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ANIO.Width = 90

                ' Campos(4). Unlike the locked date columns, AllowSize is True here, so the user
                ' can resize the year column.
                GC_ANIO.OptionsColumn.AllowSize = True
                GC_ANIO.Caption = "Año"
                GC_ANIO = Nothing


                CI += 1

                Dim GC_CHASIS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CHASIS.OptionsColumn.ShowInCustomizationForm = True
                GC_CHASIS.OptionsColumn.AllowEdit = False
                GC_CHASIS.OptionsColumn.FixedWidth = True
                GC_CHASIS.ColumnEdit = RI_TxtEdit
                GC_CHASIS.Width = 150
                ' Campos(5), the chassis, 150 pixels, the last Vehículos field.
                GC_CHASIS.Caption = "Chasis"
                GC_CHASIS = Nothing

            ' Vencimientos OT, after the key: due date, start date, client, plate, vehicle, quote
            ' number, work-order number, insurer, panels, Chapista, Pintor, work-order state.
            Case "Vencimientos OT"

                ' Campos(1). This table walks Campos(1) to Campos(12), thirteen names with the
                ' key, and shows the due date before the start date.
                Dim GC_feccancelacion As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_feccancelacion.OptionsColumn.ShowInCustomizationForm = True
                GC_feccancelacion.OptionsColumn.AllowEdit = False
                GC_feccancelacion.ColumnEdit = RI_Fecha
                GC_feccancelacion.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_feccancelacion.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_feccancelacion.Width = 90
                GC_feccancelacion.Caption = "F.Venc"
                GC_feccancelacion.OptionsColumn.AllowSize = False
                GC_feccancelacion = Nothing
                CI += 1

                Dim GC_fecha_ingreso As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecha_ingreso.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha_ingreso.OptionsColumn.AllowEdit = False
                GC_fecha_ingreso.ColumnEdit = RI_Fecha
                GC_fecha_ingreso.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.Width = 90
                GC_fecha_ingreso.Caption = "F.Alta"
                GC_fecha_ingreso.OptionsColumn.AllowSize = False
                GC_fecha_ingreso = Nothing
                CI += 1

                Dim GC_Cliente As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Cliente.OptionsColumn.ShowInCustomizationForm = True
                GC_Cliente.OptionsColumn.AllowEdit = False
                GC_Cliente.OptionsColumn.FixedWidth = True
                GC_Cliente.ColumnEdit = RI_TxtEdit
                ' Campos(3), the client, 180 pixels. The plate at Campos(4) gets the orange cell
                ' style.
                GC_Cliente.Width = 180
                GC_Cliente.Caption = "Cliente"
                GC_Cliente = Nothing
                CI += 1

                Dim GC_PATENTE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTE.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTE.OptionsColumn.AllowEdit = False
                GC_PATENTE.ColumnEdit = RI_TxtEdit
                GC_PATENTE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.Width = 90
                GC_PATENTE.Caption = "Pat./VIN"
                GC_PATENTE.OptionsColumn.AllowSize = False
                GC_PATENTE.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTE.AppearanceCell.ForeColor = Color.WhiteSmoke
                GC_PATENTE = Nothing


                CI += 1
                Dim GC_vehiculo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_vehiculo.OptionsColumn.ShowInCustomizationForm = True
                GC_vehiculo.OptionsColumn.AllowEdit = False
                GC_vehiculo.OptionsColumn.FixedWidth = True
                GC_vehiculo.ColumnEdit = RI_TxtEdit
                GC_vehiculo.Width = 180
                GC_vehiculo.Caption = "Vehículo"
                GC_vehiculo = Nothing
                CI += 1


                Dim GC_nropresupuesto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nropresupuesto.OptionsColumn.ShowInCustomizationForm = True
                GC_nropresupuesto.OptionsColumn.AllowEdit = False
                GC_nropresupuesto.ColumnEdit = RI_TxtEdit
                GC_nropresupuesto.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nropresupuesto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(6). The quote and work-order numbers at Campos(6) and Campos(7) are each
                ' centred and locked at 130 pixels.
                GC_nropresupuesto.Width = 130
                GC_nropresupuesto.Caption = "Nro.Pre"
                GC_nropresupuesto.OptionsColumn.AllowSize = False
                GC_nropresupuesto = Nothing
                CI += 1
                Dim GC_nrodeorden As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrodeorden.OptionsColumn.ShowInCustomizationForm = True
                GC_nrodeorden.OptionsColumn.AllowEdit = False
                GC_nrodeorden.ColumnEdit = RI_TxtEdit
                GC_nrodeorden.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nrodeorden.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nrodeorden.Width = 130
                GC_nrodeorden.Caption = "Nro.OT"
                GC_nrodeorden.OptionsColumn.AllowSize = False
                GC_nrodeorden = Nothing
                CI += 1
                Dim GC_SEGURO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SEGURO.OptionsColumn.ShowInCustomizationForm = True
                GC_SEGURO.OptionsColumn.AllowEdit = False
                GC_SEGURO.OptionsColumn.FixedWidth = True
                GC_SEGURO.ColumnEdit = RI_TxtEdit
                GC_SEGURO.Width = 180
                GC_SEGURO.Caption = "Seguro"
                GC_SEGURO = Nothing

                CI += 1
                Dim GC_NROPANIOS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROPANIOS.OptionsColumn.ShowInCustomizationForm = True
                GC_NROPANIOS.OptionsColumn.AllowEdit = False
                ' Campos(9). RI_CalcEdit has no format string, so a count of 4 panels shows as 4
                ' with no decimals added.
                GC_NROPANIOS.ColumnEdit = RI_CalcEdit
                GC_NROPANIOS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPANIOS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPANIOS.Width = 60
                GC_NROPANIOS.Caption = "Paños"
                GC_NROPANIOS.OptionsColumn.AllowSize = False
                GC_NROPANIOS = Nothing

                CI += 1

                Dim GC_CHOFER As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CHOFER.OptionsColumn.ShowInCustomizationForm = True
                GC_CHOFER.OptionsColumn.AllowEdit = False
                GC_CHOFER.OptionsColumn.FixedWidth = True
                GC_CHOFER.ColumnEdit = RI_TxtEdit
                GC_CHOFER.Width = 130
                ' Campos(10) and Campos(11) carry the captions Chapista and Pintor, 130 pixels
                ' each.
                GC_CHOFER.Caption = "Chapista"
                GC_CHOFER = Nothing

                CI += 1
                Dim GC_PREPARADOR As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PREPARADOR.OptionsColumn.ShowInCustomizationForm = True
                GC_PREPARADOR.OptionsColumn.AllowEdit = False
                GC_PREPARADOR.OptionsColumn.FixedWidth = True
                GC_PREPARADOR.ColumnEdit = RI_TxtEdit
                GC_PREPARADOR.Width = 130
                GC_PREPARADOR.Caption = "Pintor"
                GC_PREPARADOR = Nothing
                CI += 1
                Dim GC_estado As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_estado.OptionsColumn.ShowInCustomizationForm = True
                GC_estado.OptionsColumn.AllowEdit = False
                GC_estado.OptionsColumn.FixedWidth = True
                GC_estado.ColumnEdit = RI_TxtEdit
                ' Campos(12), the work-order state, the last field here.
                GC_estado.Width = 90
                GC_estado.Caption = "Estado OT"
                GC_estado = Nothing

            ' Presupuestos has 24 fields after the key. They are: A flag, start date, quote
            ' number, plate, vehicle, client, insurer, panels, T flag, C flag, Turno, Preparador,
            ' claim number, colour, D.Taltedex, work phone, mobile, due date, invoice flag,
            ' work-order flag, state, two hidden fields, total.
            Case "Presupuestos"

                'PANTAALLA  DE PRESUPUESTO
                Dim GC_CerradoFicha As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Unlike most first columns, this one sets Visible True itself. Through
                ' RI_SEGURO a stored True shows image 0.
                GC_CerradoFicha.OptionsColumn.ShowInCustomizationForm = True
                GC_CerradoFicha.OptionsColumn.AllowEdit = False
                GC_CerradoFicha.OptionsColumn.FixedWidth = False
                GC_CerradoFicha.OptionsColumn.AllowSize = False
                GC_CerradoFicha.ColumnEdit = RI_SEGURO
                GC_CerradoFicha.ImageIndex = 3

                ' The header shows image 3 from imageList1 next to the letter A; ShowCaption is
                ' left on.
                GC_CerradoFicha.Caption = "A"
                GC_CerradoFicha.Visible = True
                GC_CerradoFicha.Width = 44
                GC_CerradoFicha.MinWidth = 44
                GC_CerradoFicha = Nothing
                CI += 1
                Dim GC_fecha_ingreso As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecha_ingreso.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha_ingreso.OptionsColumn.AllowEdit = False
                GC_fecha_ingreso.ColumnEdit = RI_Fecha
                GC_fecha_ingreso.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.Width = 90
                GC_fecha_ingreso.Caption = "F.Alta"
                GC_fecha_ingreso.OptionsColumn.AllowSize = False
                GC_fecha_ingreso = Nothing
                CI += 1
                Dim GC_nropresupuesto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nropresupuesto.OptionsColumn.ShowInCustomizationForm = True
                GC_nropresupuesto.OptionsColumn.AllowEdit = False
                GC_nropresupuesto.ColumnEdit = RI_TxtEdit
                GC_nropresupuesto.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nropresupuesto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(3), the quote number, centred and locked at 130 pixels.
                GC_nropresupuesto.Width = 130
                GC_nropresupuesto.Caption = "Nro.Pre"
                GC_nropresupuesto.OptionsColumn.AllowSize = False
                GC_nropresupuesto = Nothing

                CI += 1
                Dim GC_PATENTE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTE.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTE.OptionsColumn.AllowEdit = False
                GC_PATENTE.ColumnEdit = RI_TxtEdit
                GC_PATENTE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.Width = 90
                GC_PATENTE.Caption = "Pat./VIN"
                GC_PATENTE.OptionsColumn.AllowSize = False
                ' Only the background is set here, so the plate keeps the default text colour in
                ' this table.
                GC_PATENTE.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTE = Nothing
                CI += 1
                Dim GC_nombre As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nombre.OptionsColumn.ShowInCustomizationForm = True
                GC_nombre.OptionsColumn.AllowEdit = False
                GC_nombre.OptionsColumn.FixedWidth = True
                GC_nombre.ColumnEdit = RI_TxtEdit
                ' Campos(5), the vehicle, 300 pixels. Client and insurer at Campos(6) and
                ' Campos(7) take 180 each.
                GC_nombre.Width = 300
                GC_nombre.Caption = "Vehículo"
                GC_nombre = Nothing
                CI += 1
                Dim GC_tipoc As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_tipoc.OptionsColumn.ShowInCustomizationForm = True
                GC_tipoc.OptionsColumn.AllowEdit = False
                GC_tipoc.OptionsColumn.FixedWidth = True
                GC_tipoc.ColumnEdit = RI_TxtEdit
                GC_tipoc.Width = 180
                GC_tipoc.Caption = "Cliente"
                GC_tipoc = Nothing
                CI += 1
                Dim GC_SEGURO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SEGURO.OptionsColumn.ShowInCustomizationForm = True
                GC_SEGURO.OptionsColumn.AllowEdit = False
                GC_SEGURO.OptionsColumn.FixedWidth = True
                GC_SEGURO.ColumnEdit = RI_TxtEdit
                GC_SEGURO.Width = 180
                GC_SEGURO.Caption = "Seguro"
                GC_SEGURO = Nothing

                CI += 1
                Dim GC_NROPANIOS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROPANIOS.OptionsColumn.ShowInCustomizationForm = True
                GC_NROPANIOS.OptionsColumn.AllowEdit = False
                GC_NROPANIOS.ColumnEdit = RI_CalcEdit
                GC_NROPANIOS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPANIOS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROPANIOS.Width = 60
                ' Campos(8), the panel count, through the unformatted RI_CalcEdit.
                GC_NROPANIOS.Caption = "Paños"
                GC_NROPANIOS.OptionsColumn.AllowSize = False
                GC_NROPANIOS = Nothing
                CI += 1
                Dim GC_Tipo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Tipo.OptionsColumn.ShowInCustomizationForm = True
                GC_Tipo.OptionsColumn.AllowEdit = False
                GC_Tipo.OptionsColumn.FixedWidth = False
                GC_Tipo.OptionsColumn.AllowSize = False
                ' Campos(9). RI_SISTEMA shows True with image 7, an image no other column in this
                ' method uses for True.
                GC_Tipo.ColumnEdit = RI_SISTEMA
                GC_Tipo.ImageIndex = 3
                GC_Tipo.Caption = "T"
                GC_Tipo.Visible = True
                GC_Tipo.Width = 44
                GC_Tipo.MinWidth = 44
                GC_Tipo = Nothing

                CI += 1
                Dim GC_CERRADO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CERRADO.OptionsColumn.ShowInCustomizationForm = True
                GC_CERRADO.OptionsColumn.AllowEdit = False
                GC_CERRADO.OptionsColumn.FixedWidth = False
                GC_CERRADO.OptionsColumn.AllowSize = False
                GC_CERRADO.ColumnEdit = RI_ENTIDAD_SALIENTE
                GC_CERRADO.ImageIndex = 3

                GC_CERRADO.Caption = "C"
                GC_CERRADO.Visible = True
                GC_CERRADO.Width = 44
                GC_CERRADO.MinWidth = 44
                GC_CERRADO = Nothing
                CI += 1

                Dim GC_perfil As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_perfil.OptionsColumn.ShowInCustomizationForm = True
                GC_perfil.OptionsColumn.AllowEdit = False
                GC_perfil.OptionsColumn.FixedWidth = True
                GC_perfil.OptionsColumn.AllowSize = False
                GC_perfil.ColumnEdit = RI_TxtEdit
                GC_perfil.Width = 100
                ' Campos(11) and Campos(12) carry the captions Turno and Preparador; both are
                ' text, 100 pixels, with FixedWidth on and AllowSize off.
                GC_perfil.Caption = "Turno"
                GC_perfil = Nothing

                CI += 1
                Dim GC_act As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_act.OptionsColumn.ShowInCustomizationForm = True
                GC_act.OptionsColumn.AllowEdit = False
                GC_act.OptionsColumn.FixedWidth = True
                GC_act.OptionsColumn.AllowSize = False
                GC_act.ColumnEdit = RI_TxtEdit
                GC_act.Width = 100
                GC_act.Caption = "Preparador"
                GC_act = Nothing

                CI += 1
                Dim GC_nrometallico As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrometallico.OptionsColumn.ShowInCustomizationForm = True
                GC_nrometallico.OptionsColumn.AllowEdit = False
                GC_nrometallico.OptionsColumn.FixedWidth = True
                GC_nrometallico.OptionsColumn.AllowSize = False
                GC_nrometallico.ColumnEdit = RI_TxtEdit
                GC_nrometallico.Width = 100
                ' Campos(13), the claim number, then the colour at Campos(14).
                GC_nrometallico.Caption = "Nro.Siniestro"
                GC_nrometallico = Nothing

                CI += 1
                Dim GC_color As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_color.OptionsColumn.ShowInCustomizationForm = True
                GC_color.OptionsColumn.AllowEdit = False
                GC_color.OptionsColumn.FixedWidth = True
                GC_color.OptionsColumn.AllowSize = False
                GC_color.ColumnEdit = RI_TxtEdit
                GC_color.Width = 90
                GC_color.Caption = "Color"
                GC_color = Nothing

                CI += 1
                Dim GC_Taltedex As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Taltedex.OptionsColumn.ShowInCustomizationForm = True
                GC_Taltedex.OptionsColumn.AllowEdit = False

                GC_Taltedex.ColumnEdit = RI_CalcEdit
                GC_Taltedex.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Taltedex.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Taltedex.Width = 60
                ' Campos(15), shown as a plain number in a locked 60-pixel column.
                GC_Taltedex.Caption = "D.Taltedex"
                GC_Taltedex.OptionsColumn.AllowSize = False
                GC_Taltedex = Nothing

                CI += 1
                Dim GC_TEL_LABORAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TEL_LABORAL.OptionsColumn.ShowInCustomizationForm = True
                GC_TEL_LABORAL.OptionsColumn.AllowEdit = False
                GC_TEL_LABORAL.OptionsColumn.FixedWidth = True
                GC_TEL_LABORAL.ColumnEdit = RI_TxtEdit
                GC_TEL_LABORAL.Visible = True
                GC_TEL_LABORAL.Width = 100
                GC_TEL_LABORAL.Caption = "T.Laboral"
                GC_TEL_LABORAL = Nothing
                CI += 1

                Dim GC_Tel_Celular As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Tel_Celular.OptionsColumn.ShowInCustomizationForm = True
                GC_Tel_Celular.OptionsColumn.AllowEdit = False
                GC_Tel_Celular.OptionsColumn.FixedWidth = True
                GC_Tel_Celular.ColumnEdit = RI_TxtEdit
                GC_Tel_Celular.Visible = True
                GC_Tel_Celular.Width = 100
                GC_Tel_Celular.Caption = "T.Celular"
                GC_Tel_Celular = Nothing
                CI += 1

                Dim GC_ULT_AC As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ULT_AC.OptionsColumn.ShowInCustomizationForm = True
                GC_ULT_AC.OptionsColumn.AllowEdit = False

                GC_ULT_AC.ColumnEdit = RI_Fecha
                GC_ULT_AC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ULT_AC.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ULT_AC.Width = 90
                ' Campos(18), a plain date captioned F.Venc. The two phones at Campos(16) and
                ' Campos(17) come just before it.
                GC_ULT_AC.Caption = "F.Venc"
                GC_ULT_AC.OptionsColumn.AllowSize = False
                GC_ULT_AC = Nothing
                CI += 1

                Dim GC_Factura As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Factura.OptionsColumn.ShowInCustomizationForm = True
                GC_Factura.OptionsColumn.AllowEdit = False
                GC_Factura.OptionsColumn.FixedWidth = False
                GC_Factura.OptionsColumn.AllowSize = False
                ' Campos(19), True or False through RI_ESTADO_CONFIRMADO, whose items carry full
                ' phrases as their text.
                GC_Factura.ColumnEdit = RI_ESTADO_CONFIRMADO
                GC_Factura.ImageIndex = 3
                GC_Factura.Caption = "FC"
                GC_Factura.Visible = True
                GC_Factura.Width = 44
                GC_Factura.MinWidth = 44
                GC_Factura = Nothing

                CI += 1
                Dim GC_OT As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OT.OptionsColumn.ShowInCustomizationForm = True
                GC_OT.OptionsColumn.AllowEdit = False
                GC_OT.OptionsColumn.FixedWidth = False
                GC_OT.OptionsColumn.AllowSize = False
                ' Campos(20). A stored True shows image 9 and False image 3.
                GC_OT.ColumnEdit = RI_TIENE_OT
                GC_OT.ImageIndex = 3
                GC_OT.Caption = "OT"
                GC_OT.Visible = True
                GC_OT.Width = 44
                GC_OT.MinWidth = 44
                GC_OT = Nothing

                'ESTADO presupuesto
                CI += 1
                Dim GC_estado1 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_estado1.OptionsColumn.ShowInCustomizationForm = True
                GC_estado1.OptionsColumn.AllowEdit = False
                GC_estado1.OptionsColumn.FixedWidth = True
                GC_estado1.ColumnEdit = RI_TxtEdit
                GC_estado1.Width = 90
                ' Campos(21), the quote state, plain text at 90 pixels.
                GC_estado1.Caption = "Estado PRE"
                GC_estado1 = Nothing
                'Fin
                CI += 1

                Dim GC_FECENTREGA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FECENTREGA.OptionsColumn.ShowInCustomizationForm = True
                GC_FECENTREGA.OptionsColumn.AllowEdit = False
                GC_FECENTREGA.OptionsColumn.FixedWidth = False
                GC_FECENTREGA.ColumnEdit = RI_TxtEdit
                ' This field is kept hidden with zero width only so that CI steps past it. Total
                ' PRE, after the next hidden field, depends on both positions being consumed.
                ' ShowInCustomizationForm is True, so a user can still bring it back from the
                ' customization form.
                GC_FECENTREGA.Caption = ""
                GC_FECENTREGA.Visible = False
                GC_FECENTREGA.Width = 0
                GC_FECENTREGA.MinWidth = 0
                GC_FECENTREGA.MaxWidth = 0
                GC_FECENTREGA = Nothing


                CI += 1
                Dim GC_FECVENC_PRESU As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FECVENC_PRESU.OptionsColumn.ShowInCustomizationForm = True
                GC_FECVENC_PRESU.OptionsColumn.AllowEdit = False
                GC_FECVENC_PRESU.OptionsColumn.FixedWidth = False

                GC_FECVENC_PRESU.ColumnEdit = RI_TxtEdit
                ' Campos(23), hidden with the same zero-width settings as Campos(22) above.
                GC_FECVENC_PRESU.Visible = False
                GC_FECVENC_PRESU.Width = 0
                GC_FECVENC_PRESU.MinWidth = 0
                GC_FECVENC_PRESU.MaxWidth = 0
                GC_FECVENC_PRESU.Caption = ""
                GC_FECVENC_PRESU = Nothing


                CI += 1

                'total
                Dim GC_TOTAL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TOTAL.OptionsColumn.ShowInCustomizationForm = True
                GC_TOTAL.OptionsColumn.AllowEdit = False
                GC_TOTAL.OptionsColumn.FixedWidth = True
                GC_TOTAL.ColumnEdit = RI_Euros
                GC_TOTAL.Visible = True
                GC_TOTAL.Width = 100
                ' Campos(24), the total, through RI_Euros. Set widths in this Case add up to 2180
                ' pixels, with the two hidden fields counting as zero. A list of 24 names, one
                ' short of the 25 this Case reads, fails here at Campos(24).
                GC_TOTAL.Caption = "Total PRE"
                GC_TOTAL = Nothing
                'FIN PRESUPUESTOS



                '-INICIO ORDEN  TRABAJO
            Case "Ot"
                ' Ot has 19 fields after the key. They are: A flag (RI_SEGURO), C flag
                ' (RI_ACTIVO), start date, work-order number, plate, vehicle, client, insurer,
                ' Chapista, Pintor, panels, O flag, state, colour, claim number, delivery date,
                ' due date, D.Taltedex, costs.
                Dim GC_cerradoficha As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Ot opens with two flags, A through RI_SEGURO and C through RI_ACTIVO;
                ' both show a stored True with image 0.
                GC_cerradoficha.OptionsColumn.ShowInCustomizationForm = True
                GC_cerradoficha.OptionsColumn.AllowEdit = False
                GC_cerradoficha.OptionsColumn.FixedWidth = False
                GC_cerradoficha.OptionsColumn.AllowSize = False
                GC_cerradoficha.ColumnEdit = RI_SEGURO
                GC_cerradoficha.ImageIndex = 3
                GC_cerradoficha.Caption = "A"
                GC_cerradoficha.Visible = True
                GC_cerradoficha.Width = 44
                GC_cerradoficha.MinWidth = 44
                GC_cerradoficha = Nothing
                CI += 1
                Dim GC_cerrado As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_cerrado.OptionsColumn.ShowInCustomizationForm = True
                GC_cerrado.OptionsColumn.AllowEdit = False
                GC_cerrado.OptionsColumn.FixedWidth = False
                GC_cerrado.OptionsColumn.AllowSize = False
                GC_cerrado.ColumnEdit = RI_ACTIVO
                GC_cerrado.ImageIndex = 3
                GC_cerrado.Caption = "C"
                GC_cerrado.Visible = True
                GC_cerrado.Width = 44
                GC_cerrado.MinWidth = 44
                GC_cerrado = Nothing
                CI += 1
                Dim GC_fecha_ingreso As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecha_ingreso.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha_ingreso.OptionsColumn.AllowEdit = False
                GC_fecha_ingreso.ColumnEdit = RI_Fecha
                GC_fecha_ingreso.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha_ingreso.Width = 90
                ' Campos(3), the start date. The work-order number at Campos(4) is centred and
                ' locked at 130 pixels.
                GC_fecha_ingreso.Caption = "F.Alta"
                GC_fecha_ingreso.OptionsColumn.AllowSize = False
                GC_fecha_ingreso = Nothing
                CI += 1
                Dim GC_nrodeorden As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrodeorden.OptionsColumn.ShowInCustomizationForm = True
                GC_nrodeorden.OptionsColumn.AllowEdit = False
                GC_nrodeorden.ColumnEdit = RI_TxtEdit
                GC_nrodeorden.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nrodeorden.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_nrodeorden.Width = 130
                GC_nrodeorden.Caption = "Nro.Ot"
                GC_nrodeorden.OptionsColumn.AllowSize = False
                GC_nrodeorden = Nothing


                'DOMINIO

                CI += 1
                Dim GC_PATENTE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTE.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTE.OptionsColumn.AllowEdit = False
                GC_PATENTE.ColumnEdit = RI_TxtEdit
                GC_PATENTE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.Width = 90
                GC_PATENTE.Caption = "Pat./VIN"
                GC_PATENTE.OptionsColumn.AllowSize = False
                GC_PATENTE.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTE.AppearanceCell.ForeColor = Color.WhiteSmoke
                GC_PATENTE = Nothing

                CI += 1
                Dim GC_nombre As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nombre.OptionsColumn.ShowInCustomizationForm = True
                GC_nombre.OptionsColumn.AllowEdit = False
                GC_nombre.OptionsColumn.FixedWidth = True
                GC_nombre.ColumnEdit = RI_TxtEdit
                ' Campos(6), the vehicle, 300 pixels. Client and insurer follow at Campos(7) and
                ' Campos(8), 180 each.
                GC_nombre.Width = 300
                GC_nombre.Caption = "Vehículo"
                GC_nombre = Nothing

                CI += 1
                Dim GC_tipoc As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_tipoc.OptionsColumn.ShowInCustomizationForm = True
                GC_tipoc.OptionsColumn.AllowEdit = False
                GC_tipoc.OptionsColumn.FixedWidth = True
                GC_tipoc.ColumnEdit = RI_TxtEdit
                GC_tipoc.Width = 180
                GC_tipoc.Caption = "Cliente"
                GC_tipoc = Nothing
                CI += 1
                Dim GC_SEGURO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SEGURO.OptionsColumn.ShowInCustomizationForm = True
                GC_SEGURO.OptionsColumn.AllowEdit = False
                GC_SEGURO.OptionsColumn.FixedWidth = True
                GC_SEGURO.ColumnEdit = RI_TxtEdit
                GC_SEGURO.Width = 180
                GC_SEGURO.Caption = "Seguro"
                GC_SEGURO = Nothing
                CI += 1
                Dim GC_Tipo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Tipo.OptionsColumn.ShowInCustomizationForm = True
                GC_Tipo.OptionsColumn.AllowEdit = False
                GC_Tipo.OptionsColumn.FixedWidth = True
                GC_Tipo.ColumnEdit = RI_TxtEdit
                GC_Tipo.Width = 130
                ' Campos(9) and Campos(10) carry the captions Chapista and Pintor, 130 pixels
                ' each, the same pair as in Vencimientos OT.
                GC_Tipo.Caption = "Chapista"
                GC_Tipo = Nothing

                CI += 1
                Dim GC_FORMA_PAGO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FORMA_PAGO.OptionsColumn.ShowInCustomizationForm = True
                GC_FORMA_PAGO.OptionsColumn.AllowEdit = False
                GC_FORMA_PAGO.OptionsColumn.FixedWidth = True
                GC_FORMA_PAGO.ColumnEdit = RI_TxtEdit
                GC_FORMA_PAGO.Width = 130
                GC_FORMA_PAGO.Caption = "Pintor"
                GC_FORMA_PAGO = Nothing

                CI += 1
                Dim GC_Paños As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Paños.OptionsColumn.ShowInCustomizationForm = True
                GC_Paños.OptionsColumn.AllowEdit = False

                GC_Paños.ColumnEdit = RI_CalcEdit
                GC_Paños.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Paños.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(11), the panels, 70 pixels here against 60 in Presupuestos and
                ' Vencimientos OT.
                GC_Paños.Width = 70
                GC_Paños.Caption = "Paños"
                GC_Paños.OptionsColumn.AllowSize = False
                GC_Paños = Nothing

                CI += 1

                Dim GC_SUSPENDIDO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SUSPENDIDO.OptionsColumn.ShowInCustomizationForm = True
                GC_SUSPENDIDO.OptionsColumn.AllowEdit = False
                GC_SUSPENDIDO.OptionsColumn.FixedWidth = False
                GC_SUSPENDIDO.OptionsColumn.AllowSize = False
                ' Campos(12). The O flag goes through RI_CONTACTO_ALTA, and the header shows image
                ' 3 from imageList1 beside the letter O.
                GC_SUSPENDIDO.ColumnEdit = RI_CONTACTO_ALTA

                GC_SUSPENDIDO.ImageIndex = 3


                GC_SUSPENDIDO.Caption = "O"
                GC_SUSPENDIDO.Visible = True
                GC_SUSPENDIDO.Width = 44
                GC_SUSPENDIDO.MinWidth = 44

                GC_SUSPENDIDO = Nothing

                CI += 1
                Dim GC_estado As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_estado.OptionsColumn.ShowInCustomizationForm = True
                GC_estado.OptionsColumn.AllowEdit = False
                GC_estado.OptionsColumn.FixedWidth = True
                GC_estado.ColumnEdit = RI_TxtEdit
                GC_estado.Width = 90
                ' Campos(13), the work-order state. Colour at Campos(14) and claim number at
                ' Campos(15) follow, each 90 pixels.
                GC_estado.Caption = "Estado OT"
                GC_estado = Nothing
                CI += 1
                Dim GC_color As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_color.OptionsColumn.ShowInCustomizationForm = True
                GC_color.OptionsColumn.AllowEdit = False
                GC_color.OptionsColumn.FixedWidth = True
                GC_color.OptionsColumn.AllowSize = False
                GC_color.ColumnEdit = RI_TxtEdit
                GC_color.Width = 90
                GC_color.Caption = "Color"
                GC_color = Nothing

                CI += 1
                Dim GC_nrometallico As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nrometallico.OptionsColumn.ShowInCustomizationForm = True
                GC_nrometallico.OptionsColumn.AllowEdit = False
                GC_nrometallico.OptionsColumn.FixedWidth = True
                GC_nrometallico.OptionsColumn.AllowSize = False
                GC_nrometallico.ColumnEdit = RI_TxtEdit
                GC_nrometallico.Width = 90
                GC_nrometallico.Caption = "Nro.Siniestro"
                GC_nrometallico = Nothing

                'FIN NRO SINIESTRO

                CI += 1
                Dim GC_ULT_AC As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ULT_AC.OptionsColumn.ShowInCustomizationForm = True
                GC_ULT_AC.OptionsColumn.AllowEdit = False

                GC_ULT_AC.ColumnEdit = RI_Fecha
                GC_ULT_AC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ULT_AC.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_ULT_AC.Width = 90
                ' Campos(16), the delivery date. The due date at Campos(17) uses the same locked
                ' 90-pixel date settings.
                GC_ULT_AC.Caption = "F.Entrega"
                GC_ULT_AC.OptionsColumn.AllowSize = False
                GC_ULT_AC = Nothing


                CI += 1

                Dim GC_FECVENC_PRESU As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FECVENC_PRESU.OptionsColumn.ShowInCustomizationForm = True
                GC_FECVENC_PRESU.OptionsColumn.AllowEdit = False
                GC_FECVENC_PRESU.ColumnEdit = RI_Fecha
                GC_FECVENC_PRESU.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECVENC_PRESU.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECVENC_PRESU.Width = 90
                GC_FECVENC_PRESU.Caption = "F.Venc."
                GC_FECVENC_PRESU.OptionsColumn.AllowSize = False
                GC_FECVENC_PRESU = Nothing
                CI += 1

                'D.TALTEDEX
                Dim GC_Taltedex As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Taltedex.OptionsColumn.ShowInCustomizationForm = True
                GC_Taltedex.OptionsColumn.AllowEdit = False

                GC_Taltedex.ColumnEdit = RI_CalcEdit
                GC_Taltedex.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Taltedex.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Taltedex.Width = 60
                ' Campos(18), through the unformatted RI_CalcEdit.
                GC_Taltedex.Caption = "D.Taltedex"
                GC_Taltedex.OptionsColumn.AllowSize = False
                GC_Taltedex = Nothing
                'FIN D.TALTEDEX
                CI += 1

                Dim GC_Costos As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Costos.OptionsColumn.ShowInCustomizationForm = True
                GC_Costos.OptionsColumn.AllowEdit = False
                GC_Costos.OptionsColumn.FixedWidth = True

                GC_Costos.ColumnEdit = RI_Euros
                GC_Costos.Visible = True
                GC_Costos.Width = 100
                ' Campos(19), the costs through RI_Euros, the last Ot field. Set widths total 2042
                ' pixels.
                GC_Costos.Caption = "Costos"
                GC_Costos = Nothing

            ' Repuestos Pendientes consumes and hides the first three fields after the key. Then
            ' come order, entity, quote, code, description, Pintor, Chapista, vehicle model,
            ' vehicle.
            Case "Repuestos Pendientes"

                Dim GC_cantidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' VisibleIndex -1 takes the column out of the visible layout. It stays bound and
                ' is still listed in the customization form.
                GC_cantidad.Visible = False
                ' Campos(1). Campos(2) and Campos(3) are hidden the same way, and none of the
                ' three gets an editor or caption, so they keep the defaults created on binding.
                GC_cantidad.VisibleIndex = -1
                GC_cantidad = Nothing
                CI += 1

                Dim GC_COD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_COD.Visible = False
                GC_COD.VisibleIndex = -1
                GC_COD = Nothing
                CI += 1
                Dim GC_DESC As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DESC.Visible = False
                GC_DESC.VisibleIndex = -1
                GC_DESC = Nothing
                CI += 1

                Dim GC_COD_2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_COD_2.OptionsColumn.ShowInCustomizationForm = True
                GC_COD_2.OptionsColumn.AllowEdit = False
                GC_COD_2.OptionsColumn.FixedWidth = True
                GC_COD_2.ColumnEdit = RI_TxtEdit
                GC_COD_2.Width = 90
                ' Campos(4), the first visible column. From here every column is 90 pixels with
                ' FixedWidth on, and CreateCampos must return thirteen names.
                GC_COD_2.Caption = "Orden Reparación"
                GC_COD_2 = Nothing
                CI += 1
                Dim GC_nombre As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nombre.OptionsColumn.ShowInCustomizationForm = True
                GC_nombre.OptionsColumn.AllowEdit = False
                GC_nombre.OptionsColumn.FixedWidth = True
                GC_nombre.ColumnEdit = RI_TxtEdit
                GC_nombre.Width = 90
                GC_nombre.Caption = "Entidad"
                GC_nombre = Nothing
                CI += 1
                Dim GC_ENTIDAD As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ENTIDAD.OptionsColumn.ShowInCustomizationForm = True
                GC_ENTIDAD.OptionsColumn.AllowEdit = False
                GC_ENTIDAD.OptionsColumn.FixedWidth = True
                GC_ENTIDAD.ColumnEdit = RI_TxtEdit
                GC_ENTIDAD.Width = 90
                ' Campos(5) and Campos(6) carry the captions Entidad and Presupuesto.
                GC_ENTIDAD.Caption = "Presupuesto"
                GC_ENTIDAD = Nothing

                CI += 1

                Dim GC_nombre_art As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_nombre_art.OptionsColumn.ShowInCustomizationForm = True
                GC_nombre_art.OptionsColumn.AllowEdit = False
                GC_nombre_art.OptionsColumn.FixedWidth = True
                GC_nombre_art.ColumnEdit = RI_TxtEdit
                GC_nombre_art.Width = 90
                GC_nombre_art.Caption = "Código"
                GC_nombre_art = Nothing
                CI += 1

                Dim GC_desc_art As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_desc_art.OptionsColumn.ShowInCustomizationForm = True
                GC_desc_art.OptionsColumn.AllowEdit = False
                GC_desc_art.OptionsColumn.FixedWidth = True
                GC_desc_art.ColumnEdit = RI_TxtEdit
                GC_desc_art.Width = 90
                ' Campos(7) and Campos(8), the code and description.
                GC_desc_art.Caption = "Descripción"
                GC_desc_art = Nothing
                CI += 1

                Dim GC_resuelto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_resuelto.OptionsColumn.ShowInCustomizationForm = True
                GC_resuelto.OptionsColumn.AllowEdit = False
                GC_resuelto.OptionsColumn.FixedWidth = True
                GC_resuelto.ColumnEdit = RI_TxtEdit
                GC_resuelto.Width = 90
                GC_resuelto.Caption = "Pintor"
                GC_resuelto = Nothing
                CI += 1


                Dim GC_estado_cliente As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_estado_cliente.OptionsColumn.ShowInCustomizationForm = True
                GC_estado_cliente.OptionsColumn.AllowEdit = False
                GC_estado_cliente.OptionsColumn.FixedWidth = True
                GC_estado_cliente.ColumnEdit = RI_TxtEdit
                GC_estado_cliente.Width = 90
                ' Campos(9) and Campos(10) carry Pintor and Chapista, in the reverse order from
                ' Vencimientos OT and Ot.
                GC_estado_cliente.Caption = "Chapista"
                GC_estado_cliente = Nothing
                CI += 1

                Dim GC_MODELO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_MODELO.OptionsColumn.ShowInCustomizationForm = True
                GC_MODELO.OptionsColumn.AllowEdit = False
                GC_MODELO.OptionsColumn.FixedWidth = True
                GC_MODELO.ColumnEdit = RI_TxtEdit
                GC_MODELO.Width = 90
                GC_MODELO.Caption = "Modelo Vehículo"
                GC_MODELO = Nothing
                CI += 1

                Dim GC_VEHICP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_VEHICP.OptionsColumn.ShowInCustomizationForm = True
                GC_VEHICP.OptionsColumn.AllowEdit = False
                GC_VEHICP.OptionsColumn.FixedWidth = True
                GC_VEHICP.ColumnEdit = RI_TxtEdit
                GC_VEHICP.Width = 90
                ' Campos(12), the last field, after the vehicle model at Campos(11).
                GC_VEHICP.Caption = "Vehículo"
                GC_VEHICP = Nothing

                'FIN REPUESTOS


            Case "Operarios"
                ' Operarios, after the key: operator, specialty, time unit, unit cost with VAT,
                ' Vigente flag.
                Dim GC_NOM As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1) to Campos(5): operator, specialty and time unit as text, the unit cost
                ' through RI_Euros, and the Vigente flag last.
                GC_NOM.OptionsColumn.ShowInCustomizationForm = True
                GC_NOM.OptionsColumn.AllowEdit = False
                GC_NOM.OptionsColumn.FixedWidth = True
                GC_NOM.ColumnEdit = RI_TxtEdit
                GC_NOM.Width = 100
                GC_NOM.Caption = "Operario"
                GC_NOM = Nothing
                CI += 1

                Dim GC_especialidad As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_especialidad.OptionsColumn.ShowInCustomizationForm = True
                GC_especialidad.OptionsColumn.AllowEdit = False
                GC_especialidad.OptionsColumn.FixedWidth = True
                GC_especialidad.ColumnEdit = RI_TxtEdit
                GC_especialidad.Visible = True
                GC_especialidad.Width = 100
                GC_especialidad.Caption = "Especialidad"
                GC_especialidad = Nothing
                CI += 1

                Dim GC_utiempo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_utiempo.OptionsColumn.ShowInCustomizationForm = True
                GC_utiempo.OptionsColumn.AllowEdit = False
                GC_utiempo.OptionsColumn.FixedWidth = True
                GC_utiempo.ColumnEdit = RI_TxtEdit
                GC_utiempo.Visible = True
                GC_utiempo.Width = 90
                GC_utiempo.Caption = "U.Tiempo"
                GC_utiempo = Nothing
                CI += 1

                Dim GC_utcosto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_utcosto.OptionsColumn.ShowInCustomizationForm = True
                GC_utcosto.OptionsColumn.AllowEdit = False
                GC_utcosto.OptionsColumn.FixedWidth = True
                GC_utcosto.ColumnEdit = RI_Euros
                GC_utcosto.Visible = True
                GC_utcosto.Width = 100
                ' Campos(4). With RI_Euros a cost of 2500 shows as 2,500.00 under a dot-decimal
                ' culture.
                GC_utcosto.Caption = "$ Unid.c/IVA"
                GC_utcosto = Nothing
                CI += 1

                Dim GC_Vigente As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Vigente.OptionsColumn.ShowInCustomizationForm = True
                GC_Vigente.OptionsColumn.AllowEdit = False
                GC_Vigente.OptionsColumn.FixedWidth = True
                GC_Vigente.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Vigente.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Vigente.ColumnEdit = RI_USUARIO_SU
                GC_Vigente.Width = 60
                GC_Vigente.OptionsColumn.AllowSize = False
                ' Campos(5). RI_USUARIO_SU shows a stored True with image 1, in a centred, locked
                ' 60-pixel column.
                GC_Vigente.Caption = "Vigente"
                GC_Vigente = Nothing


            ' Seguimientos, after the key: date, subject, attending, call detail, call result,
            ' five hidden fields, voucher, entity. Días follows by name.
            Case "Seguimientos"

                ' Campos(1). Seguimientos walks Campos(1) to Campos(12), thirteen names with the
                ' key, then adds DIAS by name.
                Dim GC_fecha As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecha.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha.OptionsColumn.AllowEdit = False
                GC_fecha.ColumnEdit = RI_Fecha
                GC_fecha.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.Width = 90
                GC_fecha.Caption = "F.Seg."
                GC_fecha.OptionsColumn.AllowSize = False
                GC_fecha = Nothing
                CI += 1
                Dim GC_asunto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_asunto.OptionsColumn.ShowInCustomizationForm = True
                GC_asunto.OptionsColumn.AllowEdit = False
                GC_asunto.OptionsColumn.FixedWidth = False
                ' Campos(2). FixedWidth False lets the view resize the subject as well as the
                ' user, while MinWidth keeps it at 90 pixels or more.
                GC_asunto.OptionsColumn.AllowSize = True
                GC_asunto.ColumnEdit = RI_TxtEdit
                GC_asunto.Caption = "Asunto"
                GC_asunto.Visible = True
                GC_asunto.Width = 130
                GC_asunto.MinWidth = 90
                GC_asunto = Nothing
                CI += 1

                Dim GC_chapista As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_chapista.OptionsColumn.ShowInCustomizationForm = True
                GC_chapista.OptionsColumn.AllowEdit = False
                GC_chapista.OptionsColumn.FixedWidth = False
                GC_chapista.ColumnEdit = RI_TxtEdit
                GC_chapista.Caption = "Atiende"
                GC_chapista.Visible = True
                ' Campos(3), captioned Atiende, 80 pixels with a 44-pixel floor.
                GC_chapista.Width = 80
                GC_chapista.MinWidth = 44
                GC_chapista = Nothing
                CI += 1
                Dim GC_small_DET_LLAMADA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_DET_LLAMADA.OptionsColumn.ShowInCustomizationForm = True
                GC_small_DET_LLAMADA.OptionsColumn.AllowEdit = False
                GC_small_DET_LLAMADA.OptionsColumn.FixedWidth = False
                GC_small_DET_LLAMADA.ColumnEdit = RI_TxtEdit
                GC_small_DET_LLAMADA.Caption = "Det.Llamada"
                GC_small_DET_LLAMADA.Visible = True
                ' Campos(4) and Campos(5) are the call detail and result, 150 pixels each with an
                ' 80-pixel floor.
                GC_small_DET_LLAMADA.Width = 150
                GC_small_DET_LLAMADA.MinWidth = 80
                GC_small_DET_LLAMADA = Nothing

                CI += 1
                Dim GC_small_RES_LLAMADA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_RES_LLAMADA.OptionsColumn.ShowInCustomizationForm = True
                GC_small_RES_LLAMADA.OptionsColumn.AllowEdit = False
                GC_small_RES_LLAMADA.OptionsColumn.FixedWidth = False
                GC_small_RES_LLAMADA.ColumnEdit = RI_TxtEdit
                GC_small_RES_LLAMADA.Caption = "Res.Llamada"
                GC_small_RES_LLAMADA.Visible = True
                GC_small_RES_LLAMADA.Width = 150
                GC_small_RES_LLAMADA.MinWidth = 80
                GC_small_RES_LLAMADA = Nothing

                CI += 1
                Dim GC_small_SUSPENDIDO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_SUSPENDIDO.OptionsColumn.ShowInCustomizationForm = True
                GC_small_SUSPENDIDO.OptionsColumn.AllowEdit = False
                GC_small_SUSPENDIDO.OptionsColumn.FixedWidth = False
                GC_small_SUSPENDIDO.OptionsColumn.AllowSize = False
                ' Campos(6). The hidden fields at Campos(6) to Campos(10) all get RI_USUARIO_ALTA,
                ' so one brought back from the customization form shows a stored True with image
                ' 0.
                GC_small_SUSPENDIDO.ColumnEdit = RI_USUARIO_ALTA
                GC_small_SUSPENDIDO.Caption = "Susp."
                ' Hidden but still bound. These five hidden fields keep CI aligned for Comprobante
                ' and Entidad after them.
                GC_small_SUSPENDIDO.Visible = False
                GC_small_SUSPENDIDO.Width = 44
                GC_small_SUSPENDIDO.MinWidth = 44
                GC_small_SUSPENDIDO = Nothing

                CI += 1

                Dim GC_PREPARADOR As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PREPARADOR.OptionsColumn.ShowInCustomizationForm = True
                GC_PREPARADOR.OptionsColumn.AllowEdit = False
                GC_PREPARADOR.OptionsColumn.FixedWidth = False
                GC_PREPARADOR.OptionsColumn.AllowSize = False
                GC_PREPARADOR.ColumnEdit = RI_USUARIO_ALTA
                GC_PREPARADOR.Caption = "Origen"
                GC_PREPARADOR.Visible = False
                GC_PREPARADOR.Width = 44
                GC_PREPARADOR.MinWidth = 44
                GC_PREPARADOR = Nothing
                CI += 1
                Dim GC_Modelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Modelo.OptionsColumn.ShowInCustomizationForm = True
                GC_Modelo.OptionsColumn.AllowEdit = False
                GC_Modelo.OptionsColumn.FixedWidth = False
                GC_Modelo.OptionsColumn.AllowSize = False
                GC_Modelo.ColumnEdit = RI_USUARIO_ALTA
                GC_Modelo.Caption = "IdRef"
                GC_Modelo.Visible = False
                GC_Modelo.Width = 44
                GC_Modelo.MinWidth = 44
                GC_Modelo = Nothing
                CI += 1

                Dim GC_CIERRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CIERRE.OptionsColumn.ShowInCustomizationForm = True
                GC_CIERRE.OptionsColumn.AllowEdit = False
                GC_CIERRE.OptionsColumn.FixedWidth = False
                GC_CIERRE.OptionsColumn.AllowSize = False
                GC_CIERRE.ColumnEdit = RI_USUARIO_ALTA
                GC_CIERRE.Caption = "Concretado"
                GC_CIERRE.Visible = False
                GC_CIERRE.Width = 44
                GC_CIERRE.MinWidth = 44
                GC_CIERRE = Nothing
                CI += 1

                Dim GC_CodModelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CodModelo.OptionsColumn.ShowInCustomizationForm = True
                GC_CodModelo.OptionsColumn.AllowEdit = False
                GC_CodModelo.OptionsColumn.FixedWidth = False
                GC_CodModelo.OptionsColumn.AllowSize = False
                GC_CodModelo.ColumnEdit = RI_USUARIO_ALTA
                GC_CodModelo.Caption = "IdAtiende"
                GC_CodModelo.Visible = False
                GC_CodModelo.Width = 44
                GC_CodModelo.MinWidth = 44
                GC_CodModelo = Nothing

                CI += 1
                Dim GC_Comprobante As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Comprobante.OptionsColumn.ShowInCustomizationForm = True
                GC_Comprobante.OptionsColumn.AllowEdit = False
                GC_Comprobante.OptionsColumn.FixedWidth = False
                GC_Comprobante.OptionsColumn.AllowSize = False
                GC_Comprobante.ColumnEdit = RI_TxtEdit
                GC_Comprobante.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Comprobante.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(11). The voucher is centred, locked and held at 150 pixels by both Width
                ' and MinWidth.
                GC_Comprobante.Caption = "Comprobante"
                GC_Comprobante.Visible = True
                GC_Comprobante.Width = 150
                GC_Comprobante.MinWidth = 150

                GC_Comprobante = Nothing

                CI += 1

                Dim GC_carac1 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_carac1.OptionsColumn.ShowInCustomizationForm = True
                GC_carac1.OptionsColumn.AllowEdit = False
                GC_carac1.OptionsColumn.FixedWidth = False
                GC_carac1.ColumnEdit = RI_TxtEdit
                ' Campos(12), the last positional field; CI is not advanced after it.
                GC_carac1.Caption = "Entidad"
                GC_carac1.Visible = True
                GC_carac1.Width = 80
                GC_carac1.MinWidth = 44

                GC_carac1 = Nothing


                ' Días is taken by field name, not by position, so CI is not advanced for it. The
                ' table must have a column named DIAS. If it does not, the lookup yields Nothing
                ' and the next line throws.
                Dim GC_carac4 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns("DIAS")

                GC_carac4.OptionsColumn.ShowInCustomizationForm = True
                GC_carac4.OptionsColumn.AllowEdit = False
                GC_carac4.OptionsColumn.FixedWidth = False
                GC_carac4.OptionsColumn.AllowSize = False
                GC_carac4.ColumnEdit = RI_TxtEdit
                GC_carac4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_carac4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                GC_carac4.Caption = "Días"
                GC_carac4.Visible = True
                GC_carac4.Width = 80
                GC_carac4.MinWidth = 44

                GC_carac4 = Nothing

            ' Paquetes has two fields after the key: package name and the V flag.
            Case "Paquetes"
                '5 ) Nombre 
                Dim GC_nombre As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). The package name is 300 pixels with an 80-pixel floor and can be
                ' resized.
                GC_nombre.OptionsColumn.ShowInCustomizationForm = True
                GC_nombre.OptionsColumn.AllowEdit = False
                GC_nombre.OptionsColumn.FixedWidth = False
                GC_nombre.ColumnEdit = RI_TxtEdit
                GC_nombre.Caption = "Paquete"
                GC_nombre.Visible = True
                GC_nombre.Width = 300
                GC_nombre.MinWidth = 80
                GC_nombre = Nothing
                CI += 1
                '4 ) Activo SI/NO
                Dim GC_activo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_activo.OptionsColumn.ShowInCustomizationForm = True
                GC_activo.OptionsColumn.AllowEdit = False
                GC_activo.OptionsColumn.FixedWidth = False
                GC_activo.OptionsColumn.AllowSize = False
                ' Campos(2). RI_USUARIO_SU shows a stored True with image 1, and the header adds
                ' image 3 from imageList1 beside the letter V.
                GC_activo.ColumnEdit = RI_USUARIO_SU
                GC_activo.ImageIndex = 3
                GC_activo.Caption = "V"
                GC_activo.Visible = True
                GC_activo.Width = 44
                GC_activo.MinWidth = 44
                GC_activo = Nothing

                'SEGUIMIENTOS GRUPALES ----
            Case "Seguimientos"

                Dim GC_fecha As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fecha.OptionsColumn.ShowInCustomizationForm = True
                GC_fecha.OptionsColumn.AllowEdit = False
                GC_fecha.ColumnEdit = RI_Fecha
                GC_fecha.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fecha.Width = 90
                GC_fecha.Caption = "F.Seg."
                GC_fecha.OptionsColumn.AllowSize = False
                GC_fecha = Nothing
                CI += 1
                Dim GC_asunto As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_asunto.OptionsColumn.ShowInCustomizationForm = True
                GC_asunto.OptionsColumn.AllowEdit = False
                GC_asunto.OptionsColumn.FixedWidth = False
                GC_asunto.OptionsColumn.AllowSize = True
                GC_asunto.ColumnEdit = RI_TxtEdit
                GC_asunto.Caption = "Asunto"
                GC_asunto.Visible = True
                GC_asunto.Width = 130
                GC_asunto.MinWidth = 90
                GC_asunto = Nothing
                CI += 1

                Dim GC_chapista As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_chapista.OptionsColumn.ShowInCustomizationForm = True
                GC_chapista.OptionsColumn.AllowEdit = False
                GC_chapista.OptionsColumn.FixedWidth = False
                GC_chapista.ColumnEdit = RI_TxtEdit
                GC_chapista.Caption = "Atiende"
                GC_chapista.Visible = True
                GC_chapista.Width = 80
                GC_chapista.MinWidth = 44
                GC_chapista = Nothing
                CI += 1
                Dim GC_small_DET_LLAMADA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_DET_LLAMADA.OptionsColumn.ShowInCustomizationForm = True
                GC_small_DET_LLAMADA.OptionsColumn.AllowEdit = False
                GC_small_DET_LLAMADA.OptionsColumn.FixedWidth = False
                GC_small_DET_LLAMADA.ColumnEdit = RI_TxtEdit
                GC_small_DET_LLAMADA.Caption = "Det.Llamada"
                GC_small_DET_LLAMADA.Visible = True
                GC_small_DET_LLAMADA.Width = 150
                GC_small_DET_LLAMADA.MinWidth = 80
                GC_small_DET_LLAMADA = Nothing

                CI += 1
                Dim GC_small_RES_LLAMADA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_RES_LLAMADA.OptionsColumn.ShowInCustomizationForm = True
                GC_small_RES_LLAMADA.OptionsColumn.AllowEdit = False
                GC_small_RES_LLAMADA.OptionsColumn.FixedWidth = False
                GC_small_RES_LLAMADA.ColumnEdit = RI_TxtEdit
                GC_small_RES_LLAMADA.Caption = "Res.Llamada"
                GC_small_RES_LLAMADA.Visible = True
                GC_small_RES_LLAMADA.Width = 150
                GC_small_RES_LLAMADA.MinWidth = 80
                GC_small_RES_LLAMADA = Nothing

                CI += 1
                Dim GC_small_SUSPENDIDO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_small_SUSPENDIDO.OptionsColumn.ShowInCustomizationForm = True
                GC_small_SUSPENDIDO.OptionsColumn.AllowEdit = False
                GC_small_SUSPENDIDO.OptionsColumn.FixedWidth = False
                GC_small_SUSPENDIDO.OptionsColumn.AllowSize = False
                GC_small_SUSPENDIDO.ColumnEdit = RI_USUARIO_ALTA
                GC_small_SUSPENDIDO.Caption = "Susp."
                GC_small_SUSPENDIDO.Visible = False
                GC_small_SUSPENDIDO.Width = 44
                GC_small_SUSPENDIDO.MinWidth = 44
                GC_small_SUSPENDIDO = Nothing

                CI += 1

                Dim GC_PREPARADOR As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PREPARADOR.OptionsColumn.ShowInCustomizationForm = True
                GC_PREPARADOR.OptionsColumn.AllowEdit = False
                GC_PREPARADOR.OptionsColumn.FixedWidth = False
                GC_PREPARADOR.OptionsColumn.AllowSize = False
                GC_PREPARADOR.ColumnEdit = RI_USUARIO_ALTA
                GC_PREPARADOR.Caption = "Origen"
                GC_PREPARADOR.Visible = False
                GC_PREPARADOR.Width = 44
                GC_PREPARADOR.MinWidth = 44
                GC_PREPARADOR = Nothing
                CI += 1
                Dim GC_Modelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Modelo.OptionsColumn.ShowInCustomizationForm = True
                GC_Modelo.OptionsColumn.AllowEdit = False
                GC_Modelo.OptionsColumn.FixedWidth = False
                GC_Modelo.OptionsColumn.AllowSize = False
                GC_Modelo.ColumnEdit = RI_USUARIO_ALTA
                GC_Modelo.Caption = "IdRef"
                GC_Modelo.Visible = False
                GC_Modelo.Width = 44
                GC_Modelo.MinWidth = 44
                GC_Modelo = Nothing
                CI += 1

                Dim GC_CIERRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CIERRE.OptionsColumn.ShowInCustomizationForm = True
                GC_CIERRE.OptionsColumn.AllowEdit = False
                GC_CIERRE.OptionsColumn.FixedWidth = False
                GC_CIERRE.OptionsColumn.AllowSize = False
                GC_CIERRE.ColumnEdit = RI_USUARIO_ALTA
                GC_CIERRE.Caption = "Concretado"
                GC_CIERRE.Visible = False
                GC_CIERRE.Width = 44
                GC_CIERRE.MinWidth = 44
                GC_CIERRE = Nothing
                CI += 1

                Dim GC_CodModelo As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_CodModelo.OptionsColumn.ShowInCustomizationForm = True
                GC_CodModelo.OptionsColumn.AllowEdit = False
                GC_CodModelo.OptionsColumn.FixedWidth = False
                GC_CodModelo.OptionsColumn.AllowSize = False
                GC_CodModelo.ColumnEdit = RI_USUARIO_ALTA
                GC_CodModelo.Caption = "IdAtiende"
                GC_CodModelo.Visible = False
                GC_CodModelo.Width = 44
                GC_CodModelo.MinWidth = 44
                GC_CodModelo = Nothing

                CI += 1
                Dim GC_Comprobante As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Comprobante.OptionsColumn.ShowInCustomizationForm = True
                GC_Comprobante.OptionsColumn.AllowEdit = False
                GC_Comprobante.OptionsColumn.FixedWidth = False
                GC_Comprobante.OptionsColumn.AllowSize = False
                GC_Comprobante.ColumnEdit = RI_TxtEdit
                GC_Comprobante.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Comprobante.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_Comprobante.Caption = "Comprobante"
                GC_Comprobante.Visible = True
                GC_Comprobante.Width = 150
                GC_Comprobante.MinWidth = 150

                GC_Comprobante = Nothing

                CI += 1
                Dim GC_carac1 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_carac1.OptionsColumn.ShowInCustomizationForm = True
                GC_carac1.OptionsColumn.AllowEdit = False
                GC_carac1.OptionsColumn.FixedWidth = False
                GC_carac1.ColumnEdit = RI_TxtEdit
                GC_carac1.Caption = "Entidad"
                GC_carac1.Visible = True
                GC_carac1.Width = 80
                GC_carac1.MinWidth = 44

                GC_carac1 = Nothing


                Dim GC_carac4 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns("DIAS")

                GC_carac4.OptionsColumn.ShowInCustomizationForm = True
                GC_carac4.OptionsColumn.AllowEdit = False
                GC_carac4.OptionsColumn.FixedWidth = False
                GC_carac4.OptionsColumn.AllowSize = False
                GC_carac4.ColumnEdit = RI_TxtEdit
                GC_carac4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_carac4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                GC_carac4.Caption = "Días"
                GC_carac4.Visible = True
                GC_carac4.Width = 80
                GC_carac4.MinWidth = 44

                GC_carac4 = Nothing


            ' Recibos, after the key: annulled flag, date, voucher, client, amount.
            Case "Recibos"
                '4 ) ANULADO REciuDO SI/NO
                Dim GC_ANULADO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' Campos(1). Recibos walks Campos(1) to Campos(5), six names with the key, and
                ' opens with the annulled flag rather than a date.
                GC_ANULADO.OptionsColumn.ShowInCustomizationForm = True
                GC_ANULADO.OptionsColumn.AllowEdit = False
                GC_ANULADO.OptionsColumn.FixedWidth = False
                GC_ANULADO.OptionsColumn.AllowSize = False
                ' RI_USUARIO_ALTA here and RI_SEGURO in Movimientos both map True to "1" with
                ' image 0, so the two An. columns look the same for the same value.
                GC_ANULADO.ColumnEdit = RI_USUARIO_ALTA
                GC_ANULADO.Caption = "An."
                GC_ANULADO.Visible = True
                GC_ANULADO.Width = 44
                GC_ANULADO.MinWidth = 44
                GC_ANULADO = Nothing
                '5
                CI += 1
                Dim GC_FECHA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FECHA.OptionsColumn.ShowInCustomizationForm = True
                GC_FECHA.OptionsColumn.AllowEdit = False
                GC_FECHA.ColumnEdit = RI_Fecha
                GC_FECHA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECHA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECHA.Width = 90
                ' Campos(2), the receipt date.
                GC_FECHA.Caption = "F.Rec."
                GC_FECHA.OptionsColumn.AllowSize = False
                GC_FECHA = Nothing
                '2
                CI += 1
                Dim GC_NROCOMP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROCOMP.OptionsColumn.ShowInCustomizationForm = True
                GC_NROCOMP.OptionsColumn.AllowEdit = False
                GC_NROCOMP.OptionsColumn.FixedWidth = False
                GC_NROCOMP.OptionsColumn.AllowSize = False
                GC_NROCOMP.ColumnEdit = RI_TxtEdit
                GC_NROCOMP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(3), the voucher at 150 pixels, centred and not resizable.
                GC_NROCOMP.Caption = "Comprobante"
                GC_NROCOMP.Visible = True
                GC_NROCOMP.Width = 150
                GC_NROCOMP.MinWidth = 150
                GC_NROCOMP = Nothing

                CI += 1
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = False
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                ' Campos(4), the client, 300 pixels but resizable down to 44.
                GC_NOMBRE.Caption = "Cliente"
                GC_NOMBRE.Visible = True
                GC_NOMBRE.Width = 300
                GC_NOMBRE.MinWidth = 44

                GC_NOMBRE = Nothing
                CI += 1

                Dim GC_Euros As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Euros.OptionsColumn.ShowInCustomizationForm = True
                GC_Euros.OptionsColumn.AllowEdit = False
                GC_Euros.OptionsColumn.FixedWidth = True
                GC_Euros.ColumnEdit = RI_Euros
                GC_Euros.Visible = True
                GC_Euros.Width = 100
                ' Campos(5). With RI_Euros an amount of 98765.4 shows as 98,765.40 under a
                ' dot-decimal culture.
                GC_Euros.Caption = "Importe"
                GC_Euros = Nothing

                'ORDEN DE PAGO
            Case "OP"
                '4 ) ANULADO REciuDO SI/NO
                Dim GC_SUSP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' OP has the same layout as Recibos, with the supplier in place of the client.
                GC_SUSP.OptionsColumn.ShowInCustomizationForm = True
                GC_SUSP.OptionsColumn.AllowEdit = False
                GC_SUSP.OptionsColumn.FixedWidth = False
                GC_SUSP.OptionsColumn.AllowSize = False
                ' Campos(1), the annulled flag through RI_USUARIO_ALTA.
                GC_SUSP.ColumnEdit = RI_USUARIO_ALTA
                GC_SUSP.Caption = "An."
                GC_SUSP.Visible = True
                GC_SUSP.Width = 44
                GC_SUSP.MinWidth = 44
                GC_SUSP = Nothing
                '5
                CI += 1
                Dim GC_FECREC As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_FECREC.OptionsColumn.ShowInCustomizationForm = True
                GC_FECREC.OptionsColumn.AllowEdit = False
                GC_FECREC.ColumnEdit = RI_Fecha
                GC_FECREC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECREC.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_FECREC.Width = 90
                ' Campos(2), captioned F.OP. rather than F.Rec.
                GC_FECREC.Caption = "F.OP."
                GC_FECREC.OptionsColumn.AllowSize = False
                GC_FECREC = Nothing
                '2
                CI += 1
                Dim GC_NROCOMP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROCOMP.OptionsColumn.ShowInCustomizationForm = True
                GC_NROCOMP.OptionsColumn.AllowEdit = False
                GC_NROCOMP.OptionsColumn.FixedWidth = False
                GC_NROCOMP.OptionsColumn.AllowSize = False
                GC_NROCOMP.ColumnEdit = RI_TxtEdit
                GC_NROCOMP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMP.Caption = "Comprobante"
                GC_NROCOMP.Visible = True
                GC_NROCOMP.Width = 150
                GC_NROCOMP.MinWidth = 150
                GC_NROCOMP = Nothing

                CI += 1
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = False
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                ' Campos(4), captioned Proveedor; Campos(5), the amount, closes the block.
                GC_NOMBRE.Caption = "Proveedor"
                GC_NOMBRE.Visible = True
                GC_NOMBRE.Width = 300
                GC_NOMBRE.MinWidth = 44

                GC_NOMBRE = Nothing
                CI += 1

                Dim GC_Euros As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Euros.OptionsColumn.ShowInCustomizationForm = True
                GC_Euros.OptionsColumn.AllowEdit = False
                GC_Euros.OptionsColumn.FixedWidth = True
                GC_Euros.ColumnEdit = RI_Euros
                GC_Euros.Visible = True
                GC_Euros.Width = 100
                GC_Euros.Caption = "Importe"
                GC_Euros = Nothing

                'PROFORMAS
            Case "PROFORMAS"
                '1 ) Cerrado  SI/NO
                Dim GC_cerrado As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                ' PROFORMAS, after the key: Pr. flag (integers through RI_ABIERTO), request date,
                ' reception date, voucher, plate, interested party, phones, email, insurer.
                GC_cerrado.OptionsColumn.ShowInCustomizationForm = True
                GC_cerrado.OptionsColumn.AllowEdit = False
                GC_cerrado.OptionsColumn.FixedWidth = False
                GC_cerrado.OptionsColumn.AllowSize = False
                ' Campos(1). PROFORMAS walks Campos(1) to Campos(9), ten names with the key.
                GC_cerrado.ColumnEdit = RI_ABIERTO
                GC_cerrado.Caption = "Pr."
                GC_cerrado.Visible = True
                GC_cerrado.Width = 44
                GC_cerrado.MinWidth = 44
                GC_cerrado = Nothing
                '110
                CI += 1
                Dim GC_fec_rec As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fec_rec.OptionsColumn.ShowInCustomizationForm = True
                GC_fec_rec.OptionsColumn.AllowEdit = False
                ' Campos(2) and Campos(3) use RI_Fecha_Dia_Corta, so a request at 9:05 in the
                ' morning shows the date followed by 09:05.
                GC_fec_rec.ColumnEdit = RI_Fecha_Dia_Corta
                GC_fec_rec.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_rec.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' 120 pixels here, against 90 for the date-only columns elsewhere.
                GC_fec_rec.Width = 120
                GC_fec_rec.Caption = "F.Solicitud"
                GC_fec_rec.OptionsColumn.AllowSize = False
                GC_fec_rec = Nothing

                CI += 1
                Dim GC_fec_REC2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fec_REC2.OptionsColumn.ShowInCustomizationForm = True
                GC_fec_REC2.OptionsColumn.AllowEdit = False
                GC_fec_REC2.ColumnEdit = RI_Fecha_Dia_Corta
                GC_fec_REC2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_REC2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_REC2.Width = 120
                GC_fec_REC2.Caption = "F.Recepción"
                GC_fec_REC2.OptionsColumn.AllowSize = False
                GC_fec_REC2 = Nothing

                CI += 1
                Dim GC_NROCOMP As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROCOMP.OptionsColumn.ShowInCustomizationForm = True
                GC_NROCOMP.OptionsColumn.AllowEdit = False
                GC_NROCOMP.OptionsColumn.FixedWidth = False
                GC_NROCOMP.OptionsColumn.AllowSize = False
                GC_NROCOMP.ColumnEdit = RI_TxtEdit
                GC_NROCOMP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMP.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMP.Caption = "Comprobante"
                GC_NROCOMP.Visible = True
                GC_NROCOMP.Width = 150
                GC_NROCOMP.MinWidth = 150
                GC_NROCOMP = Nothing

                CI += 1
                Dim GC_PATENTEM As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTEM.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTEM.OptionsColumn.AllowEdit = False
                GC_PATENTEM.ColumnEdit = RI_TxtEdit
                GC_PATENTEM.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTEM.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTEM.Width = 90
                ' Campos(5). The plate is captioned Patente here and in Inspecciones, not Pat./VIN
                ' as in the vehicle tables.
                GC_PATENTEM.Caption = "Patente"
                GC_PATENTEM.OptionsColumn.AllowSize = False
                GC_PATENTEM.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTEM.AppearanceCell.ForeColor = Color.WhiteSmoke
                GC_PATENTEM = Nothing
                CI += 1
                Dim GC_NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBRE.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBRE.OptionsColumn.AllowEdit = False
                GC_NOMBRE.OptionsColumn.FixedWidth = False
                GC_NOMBRE.ColumnEdit = RI_TxtEdit
                ' Campos(6), the interested party, 300 pixels.
                GC_NOMBRE.Caption = "Interesado"
                GC_NOMBRE.Visible = True
                GC_NOMBRE.Width = 300
                GC_NOMBRE.MinWidth = 44

                GC_NOMBRE = Nothing
                CI += 1
                Dim GC_TELEFONO_POSIBLE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TELEFONO_POSIBLE.OptionsColumn.ShowInCustomizationForm = True
                GC_TELEFONO_POSIBLE.OptionsColumn.AllowEdit = False
                GC_TELEFONO_POSIBLE.OptionsColumn.FixedWidth = False
                GC_TELEFONO_POSIBLE.ColumnEdit = RI_TxtEdit
                GC_TELEFONO_POSIBLE.Caption = "Teléfono/s"
                GC_TELEFONO_POSIBLE.Visible = True
                ' Campos(7) holds the phones as one text value; email and insurer follow at
                ' Campos(8) and Campos(9), 150 each.
                GC_TELEFONO_POSIBLE.Width = 200
                GC_TELEFONO_POSIBLE.MinWidth = 44

                GC_TELEFONO_POSIBLE = Nothing
                CI += 1
                Dim GC_EMAIL As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EMAIL.OptionsColumn.ShowInCustomizationForm = True
                GC_EMAIL.OptionsColumn.AllowEdit = False
                GC_EMAIL.OptionsColumn.FixedWidth = False
                GC_EMAIL.ColumnEdit = RI_TxtEdit
                GC_EMAIL.Caption = "Email"
                GC_EMAIL.Visible = True
                GC_EMAIL.Width = 150
                GC_EMAIL.MinWidth = 44

                GC_EMAIL = Nothing
                CI += 1
                Dim GC_SEGURO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SEGURO.OptionsColumn.ShowInCustomizationForm = True
                GC_SEGURO.OptionsColumn.AllowEdit = False
                GC_SEGURO.OptionsColumn.FixedWidth = False
                GC_SEGURO.ColumnEdit = RI_TxtEdit
                GC_SEGURO.Caption = "Seguro"
                GC_SEGURO.Visible = True
                GC_SEGURO.Width = 150
                GC_SEGURO.MinWidth = 44

                GC_SEGURO = Nothing

            Case "Inspecciones"
                'INSPECCIONES
                Dim GC_Insp As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Insp.OptionsColumn.ShowInCustomizationForm = True
                GC_Insp.OptionsColumn.AllowEdit = False
                GC_Insp.OptionsColumn.FixedWidth = False
                GC_Insp.OptionsColumn.AllowSize = False
                ' Campos(1). Inspecciones walks Campos(1) to Campos(17), eighteen names with the
                ' key, and its flag uses the same integer editor as PROFORMAS.
                GC_Insp.ColumnEdit = RI_ABIERTO
                GC_Insp.Caption = "Ins."
                GC_Insp.Visible = True
                GC_Insp.Width = 44
                GC_Insp.MinWidth = 44
                GC_Insp = Nothing
                '110
                CI += 1
                Dim GC_fec_rec2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fec_rec2.OptionsColumn.ShowInCustomizationForm = True
                GC_fec_rec2.OptionsColumn.AllowEdit = False
                ' Campos(2) and Campos(3), date and time to the minute, as in PROFORMAS.
                GC_fec_rec2.ColumnEdit = RI_Fecha_Dia_Corta
                GC_fec_rec2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_rec2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_rec2.Width = 120
                GC_fec_rec2.Caption = "F.Solicitud"
                GC_fec_rec2.OptionsColumn.AllowSize = False
                GC_fec_rec2 = Nothing

                CI += 1
                Dim GC_fec_REC3 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_fec_REC3.OptionsColumn.ShowInCustomizationForm = True
                GC_fec_REC3.OptionsColumn.AllowEdit = False
                GC_fec_REC3.ColumnEdit = RI_Fecha_Dia_Corta
                GC_fec_REC3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_REC3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_fec_REC3.Width = 120
                GC_fec_REC3.Caption = "F.Recepción"
                GC_fec_REC3.OptionsColumn.AllowSize = False
                GC_fec_REC3 = Nothing
                'INSPECCIONES
                CI += 1
                Dim GC_NROCOMPi As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NROCOMPi.OptionsColumn.ShowInCustomizationForm = True
                GC_NROCOMPi.OptionsColumn.AllowEdit = False
                GC_NROCOMPi.OptionsColumn.FixedWidth = False
                GC_NROCOMPi.OptionsColumn.AllowSize = False
                GC_NROCOMPi.ColumnEdit = RI_TxtEdit
                GC_NROCOMPi.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_NROCOMPi.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Campos(4), the voucher; the plate follows at Campos(5).
                GC_NROCOMPi.Caption = "Comprobante"
                GC_NROCOMPi.Visible = True
                GC_NROCOMPi.Width = 150
                GC_NROCOMPi.MinWidth = 150
                GC_NROCOMPi = Nothing
                CI += 1
                Dim GC_PATENTE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_PATENTE.OptionsColumn.ShowInCustomizationForm = True
                GC_PATENTE.OptionsColumn.AllowEdit = False
                GC_PATENTE.ColumnEdit = RI_TxtEdit
                GC_PATENTE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GC_PATENTE.Width = 90
                GC_PATENTE.Caption = "Patente"
                GC_PATENTE.OptionsColumn.AllowSize = False
                GC_PATENTE.AppearanceCell.BackColor = Color.FromArgb(255, 179, 81)
                GC_PATENTE.AppearanceCell.ForeColor = Color.WhiteSmoke
                GC_PATENTE = Nothing
                CI += 1
                Dim GC_NOMBREI As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_NOMBREI.OptionsColumn.ShowInCustomizationForm = True
                GC_NOMBREI.OptionsColumn.AllowEdit = False
                GC_NOMBREI.OptionsColumn.FixedWidth = False
                GC_NOMBREI.ColumnEdit = RI_TxtEdit
                GC_NOMBREI.Caption = "Interesado"
                GC_NOMBREI.Visible = True
                GC_NOMBREI.Width = 300
                GC_NOMBREI.MinWidth = 44

                GC_NOMBREI = Nothing
                CI += 1

                'OK
                Dim GC_DOMICILIO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_DOMICILIO.OptionsColumn.ShowInCustomizationForm = True
                GC_DOMICILIO.OptionsColumn.AllowEdit = False
                GC_DOMICILIO.OptionsColumn.FixedWidth = False
                GC_DOMICILIO.ColumnEdit = RI_TxtEdit
                ' Campos(7), the address, which PROFORMAS does not have; from here the positions
                ' run one ahead of PROFORMAS.
                GC_DOMICILIO.Caption = "Domicilio"
                GC_DOMICILIO.Visible = True
                GC_DOMICILIO.Width = 200
                GC_DOMICILIO.MinWidth = 44

                GC_DOMICILIO = Nothing
                CI += 1

                Dim GC_TELEFONO_POSIBLE As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_TELEFONO_POSIBLE.OptionsColumn.ShowInCustomizationForm = True
                GC_TELEFONO_POSIBLE.OptionsColumn.AllowEdit = False
                GC_TELEFONO_POSIBLE.OptionsColumn.FixedWidth = False
                GC_TELEFONO_POSIBLE.ColumnEdit = RI_TxtEdit
                GC_TELEFONO_POSIBLE.Caption = "Teléfono/s"
                GC_TELEFONO_POSIBLE.Visible = True
                GC_TELEFONO_POSIBLE.Width = 150
                GC_TELEFONO_POSIBLE.MinWidth = 44

                GC_TELEFONO_POSIBLE = Nothing
                CI += 1
                Dim GC_EMAILi As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_EMAILi.OptionsColumn.ShowInCustomizationForm = True
                GC_EMAILi.OptionsColumn.AllowEdit = False
                GC_EMAILi.OptionsColumn.FixedWidth = False
                GC_EMAILi.ColumnEdit = RI_TxtEdit
                GC_EMAILi.Caption = "Email"
                GC_EMAILi.Visible = True
                GC_EMAILi.Width = 150
                GC_EMAILi.MinWidth = 44

                GC_EMAILi = Nothing
                CI += 1
                Dim GC_SEGUROi As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_SEGUROi.OptionsColumn.ShowInCustomizationForm = True
                GC_SEGUROi.OptionsColumn.AllowEdit = False
                GC_SEGUROi.OptionsColumn.FixedWidth = False
                GC_SEGUROi.ColumnEdit = RI_TxtEdit
                GC_SEGUROi.Caption = "Seguro"
                GC_SEGUROi.Visible = True
                GC_SEGUROi.Width = 150
                GC_SEGUROi.MinWidth = 44

                GC_SEGUROi = Nothing
                CI += 1

                Dim GC_OSEGURO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_OSEGURO.OptionsColumn.ShowInCustomizationForm = True
                GC_OSEGURO.OptionsColumn.AllowEdit = False
                GC_OSEGURO.OptionsColumn.FixedWidth = False
                GC_OSEGURO.ColumnEdit = RI_TxtEdit
                ' Campos(11). The insurer at Campos(10) and this second insurer field captioned
                ' O.Seguro sit side by side, both 150 pixels.
                GC_OSEGURO.Caption = "O.Seguro"
                GC_OSEGURO.Visible = True
                GC_OSEGURO.Width = 150
                GC_OSEGURO.MinWidth = 44

                GC_OSEGURO = Nothing

                CI += 1
                Dim GC_MARCA As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_MARCA.OptionsColumn.ShowInCustomizationForm = True
                GC_MARCA.OptionsColumn.AllowEdit = False
                GC_MARCA.OptionsColumn.FixedWidth = False
                GC_MARCA.ColumnEdit = RI_TxtEdit
                ' Campos(12) to Campos(14) hold brand, model and version, each 150 pixels.
                GC_MARCA.Caption = "Marca"
                GC_MARCA.Visible = True
                GC_MARCA.Width = 150
                GC_MARCA.MinWidth = 44
                GC_MARCA = Nothing

                CI += 1
                Dim GC_MODELO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_MODELO.OptionsColumn.ShowInCustomizationForm = True
                GC_MODELO.OptionsColumn.AllowEdit = False
                GC_MODELO.OptionsColumn.FixedWidth = False
                GC_MODELO.ColumnEdit = RI_TxtEdit
                GC_MODELO.Caption = "Modelo"
                GC_MODELO.Visible = True
                GC_MODELO.Width = 150
                GC_MODELO.MinWidth = 44
                GC_MODELO = Nothing


                CI += 1
                Dim GC_VERSION As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_VERSION.OptionsColumn.ShowInCustomizationForm = True
                GC_VERSION.OptionsColumn.AllowEdit = False
                GC_VERSION.OptionsColumn.FixedWidth = False
                GC_VERSION.ColumnEdit = RI_TxtEdit
                GC_VERSION.Caption = "Versión"
                GC_VERSION.Visible = True
                GC_VERSION.Width = 150
                GC_VERSION.MinWidth = 44
                GC_VERSION = Nothing

                CI += 1
                Dim GC_ANIO As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_ANIO.OptionsColumn.ShowInCustomizationForm = True
                GC_ANIO.OptionsColumn.AllowEdit = False
                GC_ANIO.OptionsColumn.FixedWidth = False
                ' Campos(15). Here the year goes through RI_TxtEdit, not RI_CalcEdit as in
                ' Vehículos, so it gets no numeric display format.
                GC_ANIO.ColumnEdit = RI_TxtEdit
                GC_ANIO.Caption = "Año"
                GC_ANIO.Visible = True
                GC_ANIO.Width = 300
                GC_ANIO.MinWidth = 80
                GC_ANIO = Nothing

                CI += 1
                Dim GC_KMS As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_KMS.OptionsColumn.ShowInCustomizationForm = True
                GC_KMS.OptionsColumn.AllowEdit = False
                GC_KMS.OptionsColumn.FixedWidth = False
                GC_KMS.ColumnEdit = RI_TxtEdit
                ' Campos(16), the kilometres, also plain text. Year and Kms are both 300 pixels
                ' with an 80-pixel floor.
                GC_KMS.Caption = "Kms"
                GC_KMS.Visible = True
                GC_KMS.Width = 300
                GC_KMS.MinWidth = 80
                GC_KMS = Nothing

                CI += 1
                Dim GC_COLOR As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_COLOR.OptionsColumn.ShowInCustomizationForm = True
                GC_COLOR.OptionsColumn.AllowEdit = False
                GC_COLOR.OptionsColumn.FixedWidth = False
                GC_COLOR.ColumnEdit = RI_TxtEdit
                GC_COLOR.Caption = "Color"
                GC_COLOR.Visible = True
                ' Campos(17), the colour, the last Inspecciones field.
                GC_COLOR.Width = 150
                GC_COLOR.MinWidth = 44

                GC_COLOR = Nothing

                'E.P.
            Case "EP"
                ' EP shows only the first field after the key, as Estado. The next three are
                ' hidden with zero width so the positions are still consumed.
                Dim GC_Insp As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Insp.OptionsColumn.ShowInCustomizationForm = True
                GC_Insp.OptionsColumn.AllowEdit = False
                GC_Insp.OptionsColumn.FixedWidth = False
                GC_Insp.ColumnEdit = RI_TxtEdit
                ' Campos(1), 150 pixels, resizable down to 44.
                GC_Insp.Caption = "Estado"
                GC_Insp.Visible = True
                GC_Insp.Width = 150
                GC_Insp.MinWidth = 44

                GC_Insp = Nothing
                CI += 1
                Dim GC_Insp2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Insp2.OptionsColumn.ShowInCustomizationForm = True
                GC_Insp2.OptionsColumn.AllowEdit = False
                GC_Insp2.OptionsColumn.FixedWidth = False
                GC_Insp2.ColumnEdit = RI_TxtEdit
                GC_Insp2.Caption = ""
                GC_Insp2.Visible = False
                GC_Insp2.Width = 0
                GC_Insp2.MinWidth = 0
                ' Campos(2) to Campos(4) share these hidden, zero-width settings with empty
                ' captions.
                GC_Insp2.MaxWidth = 0
                GC_Insp2 = Nothing
                CI += 1
                Dim GC_Insp22 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Insp22.OptionsColumn.ShowInCustomizationForm = True
                GC_Insp22.OptionsColumn.AllowEdit = False
                GC_Insp22.OptionsColumn.FixedWidth = False
                GC_Insp22.ColumnEdit = RI_TxtEdit
                GC_Insp22.Caption = ""
                GC_Insp22.Visible = False
                GC_Insp22.Width = 0
                GC_Insp22.MinWidth = 0
                GC_Insp22.MaxWidth = 0
                GC_Insp22 = Nothing
                CI += 1
                Dim GC_Insp3 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(Campos(CI))
                GC_Insp3.OptionsColumn.ShowInCustomizationForm = True
                GC_Insp3.OptionsColumn.AllowEdit = False
                GC_Insp3.OptionsColumn.FixedWidth = False
                GC_Insp3.ColumnEdit = RI_TxtEdit
                GC_Insp3.Caption = ""
                GC_Insp3.Visible = False
                GC_Insp3.Width = 0
                GC_Insp3.MinWidth = 0
                GC_Insp3.MaxWidth = 0
                GC_Insp3 = Nothing

        End Select

        ' The cursor is restored only here, after every column is configured.
        PantallaPrincipal.Cursor = Cursors.Default
        ' Shown only after the Select, so the user does not see the default captions and editors
        ' that binding produced before the Case ran.
        GridControl1.Visible = True

        ' Runs only once the grid is bound, configured and visible again.
        ACTUALIZA_CONTADOR_REGISTROS()

        ' Server time again, so the label shows when this load finished rather than the local
        ' clock.
        ULT_ACTUALIZACION.Text = "Ult.Act: " & FN_FG.DEVOLVER_FECHA_SERVER(True)
        ' Released only here, after the second server-date call.
        FN_FG = Nothing

        ' Panel1 appears only after the counter and the last-update label are set.
        Panel1.Visible = True
        ' Growing the form by one pixel and shrinking it back forces two resize passes. The
        ' now-visible Panel1 and the docked controls are laid out again, and the final width is
        ' unchanged.
        Me.Width = Me.Width + 1
        Me.Width = Me.Width - 1

        ' The find panel stays open and the user cannot close it.
        GridView1.OptionsFind.AlwaysVisible = True

        ' Repeats the Movimientos rule from the filter branch, so ADD and DEL are hidden whether
        ' or not FiltrosGrilla is on.
        If NombreTablaGrillaPanel = "Movimientos" Then
            ADD.Visible = False
            DEL.Visible = False
        End If

    End Sub
#End Region

End Class
