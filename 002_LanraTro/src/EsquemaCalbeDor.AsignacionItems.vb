Imports LanraTro.USR_FuncionesGenerales
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports KRN_FuncionesGenerales
Imports DevExpress.XtraGrid.Views.Grid
Imports LanraTro.SIS_FuncionesGenerales


Partial Public Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds one INSERT into ARTICULOS for the part in mItemEsquema and runs it. The article
    ''' CODIGO is Nexo &amp; "-X" &amp; Indice, for example Nexo "C" and Indice 12 give "C-X12".
    ''' ENVIA_ITEM_A_PRESUPUESTO looks the article up with that same pattern, using the checkbox
    ''' tag, so both must build the code the same way.
    ''' </summary>
    Private Sub AGREGA_NUEVO_ITEM_A_TABLA(sender As Object, Indice As Integer)
        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        Try

            Dim Cnxx As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cmx As New SqlCommand
            Dim rdx As SqlDataReader
            Dim Instruccion As String

            ' A description of "..." stops the method before any SQL is built, so no article is
            ' created for it.
            If Not USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion = "..." Then

            Else
                Exit Sub

            End If

            ' Campos(1) to Campos(38) give the column list. The value list below supplies 38
            ' values in the same positions, so adding, removing or reordering a column means
            ' changing both lists together.
            Instruccion = "insert into [ARTICULOS] ("
            Instruccion = Instruccion & Campos(1) & ","
            Instruccion = Instruccion & Campos(2) & ","
            Instruccion = Instruccion & Campos(3) & ","
            Instruccion = Instruccion & Campos(4) & ","
            Instruccion = Instruccion & Campos(5) & ","
            Instruccion = Instruccion & Campos(6) & ","
            Instruccion = Instruccion & Campos(7) & ","
            Instruccion = Instruccion & Campos(8) & ","
            Instruccion = Instruccion & Campos(9) & ","
            Instruccion = Instruccion & Campos(10) & ","
            Instruccion = Instruccion & Campos(11) & ","
            Instruccion = Instruccion & Campos(12) & ","
            Instruccion = Instruccion & Campos(13) & ","
            Instruccion = Instruccion & Campos(14) & ","
            Instruccion = Instruccion & Campos(15) & ","
            Instruccion = Instruccion & Campos(16) & ","
            Instruccion = Instruccion & Campos(17) & ","
            Instruccion = Instruccion & Campos(18) & ","
            Instruccion = Instruccion & Campos(19) & ","
            Instruccion = Instruccion & Campos(20) & ","
            Instruccion = Instruccion & Campos(21) & ","
            Instruccion = Instruccion & Campos(22) & ","
            Instruccion = Instruccion & Campos(23) & ","
            Instruccion = Instruccion & Campos(24) & ","
            Instruccion = Instruccion & Campos(25) & ","
            Instruccion = Instruccion & Campos(26) & ","
            Instruccion = Instruccion & Campos(27) & ","
            Instruccion = Instruccion & Campos(28) & ","
            Instruccion = Instruccion & Campos(29) & ","
            Instruccion = Instruccion & Campos(30) & ","
            Instruccion = Instruccion & Campos(31) & ","
            Instruccion = Instruccion & Campos(32) & ","
            Instruccion = Instruccion & Campos(33) & ","
            Instruccion = Instruccion & Campos(34) & ","
            Instruccion = Instruccion & Campos(35) & ","
            Instruccion = Instruccion & Campos(36) & ","
            Instruccion = Instruccion & Campos(37) & ","
            Instruccion = Instruccion & Campos(38)
            Instruccion = Instruccion & ") values ("

            ' The first value is the server date, formatted by FORMATO_FECHA. It is taken from the
            ' database server rather than the local clock.
            Instruccion = Instruccion & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "',"
            Instruccion = Instruccion & "'" & Nexo & "-X" & Indice & "',"
            ' The description value is prefixed with Nexo and a dash. Mid from position 3 drops
            ' the first two characters of the schema description, so "ABcd" becomes "cd" and is
            ' stored as "C-cd" when Nexo is "C". Single quotes are doubled so they survive inside
            ' the SQL literal.
            Instruccion = Instruccion & "'" & Nexo & "-" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',"
            ' This holds the same trimmed and quote-escaped description, without the Nexo prefix.
            Instruccion = Instruccion & "'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',"
            ' Each DEVOLUCION_PRIMARIA call turns a display text into the foreign key of its
            ' lookup table. The rubro comes from the schema item, and the other lookups use fixed
            ' defaults such as "N/A", "1-Pesos", IVA rate "21" and the placeholder supplier.
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", USR_VariablesGlobalesProyecto.mItemEsquema.Rubro, True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True) & ","
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
            ' The fields from here to the sub-rubro are filled with neutral defaults: empty
            ' strings, zeros and the date 01/01/1900.
            Instruccion = Instruccion & "'',"
            Instruccion = Instruccion & "'',"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "'01/01/1900',"
            Instruccion = Instruccion & "'01/01/1900',"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "'',"
            ' The sub-rubro follows Nexo: "C" articles go under "CAMBIAR" and every other Nexo
            ' under "REPARAR".
            If Nexo = "C" Then
                Instruccion = Instruccion & DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True) & ","
            Else
                Instruccion = Instruccion & DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "REPARAR", True) & ","
            End If
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "'01/01/1900',"
            Instruccion = Instruccion & "'',"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "'',"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & "0,"
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True) & ","
            ' This is the 38th value and carries no trailing comma, so the list closes cleanly at
            ' the next line.
            Instruccion = Instruccion & DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
            Instruccion = Instruccion & ")"
            ' The INSERT goes through ExecuteReader on a connection opened here. The Finally block
            ' closes the connection even if the command throws.
            Cnxx.Open()
            Try
                cmx = New SqlCommand(Instruccion, Cnxx)
                rdx = cmx.ExecuteReader
            Finally
                Cnxx.Close()
            End Try
            FG = Nothing

        Catch ex As Exception
            ' Any failure, including during the lookups above, is shown to the user and breaks
            ' into the debugger when one is attached. It is not passed on to the caller.
            MsgBox(ex.Message)
            If Debugger.IsAttached Then Debugger.Break()
        End Try


    End Sub

    ''' <summary>
    ''' Removes one article line from the document that is currently open. When AbmPaquetes is open,
    ''' it deletes from PAQ ITEMS by ID_PAQ; otherwise it deletes from PRE ITEMS by ID_PRE. Both
    ''' cases use IdPreRepuestos as the header id.
    ''' </summary>
    Private Sub ELIMINAR_ITEM_PRESUPUESTO(IdArticulo As String)

        If EstaAbierto(AbmPaquetes) Then
            ' IdArticulo is concatenated without quotes, so it has to be the numeric id text
            ' returned by DEVOLUCION_PRIMARIA.
            EJECUTAR_SQL("Delete from [PAQ ITEMS] where ID_PAQ=" & USR_VariablesGlobalesProyecto.IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        Else
            EJECUTAR_SQL("Delete from [PRE ITEMS] WHERE ID_PRE=" & USR_VariablesGlobalesProyecto.IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        End If
        ' The method pauses 100 ms after the delete before returning to the caller.
        System.Threading.Thread.Sleep(100)

    End Sub
    ''' <summary>
    ''' Adds the current schema item as a line of the open package or budget. When no article with
    ''' code Nexo-X&lt;tag&gt; exists yet, it first creates one in ARTICULOS. The caller must set
    ''' Nexo, Accion and mItemEsquema beforehand, because this method and AGREGA_NUEVO_ITEM_A_TABLA
    ''' read them.
    ''' </summary>
    Private Sub ENVIA_ITEM_A_PRESUPUESTO(sender As Object, Indice As Integer)

        'Buscamos si existe el item codigo X en la tabla articulos

        If CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & Nexo & "-X" & sender.tag & "'") <= 0 Then
            ' The article is created when the count query finds no matching code. There is a 100
            ' ms pause before the lookup below reads it back.
            AGREGA_NUEVO_ITEM_A_TABLA(sender, Indice)
            System.Threading.Thread.Sleep(100)
        End If

        ' The article id is stored in IdArticuloSeleccionado, where the insert below and other
        ' methods of the class read it.
        IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & sender.tag, True)
        ' The code treats "..." from DEVOLUCION_PRIMARIA as "not found". In that case it warns and
        ' adds nothing.
        If IdArticuloSeleccionado = "..." Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No existe el código de articulo " & sender.tag & " .", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The line is inserted when EXISTE_ITEM_PRESUPUESTO returns False; otherwise nothing is
        ' written.
        If Not EXISTE_ITEM_PRESUPUESTO() Then
            Dim Instrucc As String

            Try

                ' The open AbmPaquetes form decides the target table, the same way
                ' ELIMINAR_ITEM_PRESUPUESTO does.
                If EstaAbierto(AbmPaquetes) Then

                    ' New lines start with unit price 0, quantity 1, IVA rate 21, and zero IVA,
                    ' total, ID_PH and FUERA_B. ID_ACCION is looked up from the Accion text.
                    Instrucc = "insert into [PAQ ITEMS] (ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & USR_VariablesGlobalesProyecto.IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',0,1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", Accion, True) & ")"

                    ' A failed insert on the package side breaks into the debugger and leaves the
                    ' method.
                    If Not EJECUTAR_SQL(Instrucc) Then

                        If Debugger.IsAttached Then Debugger.Break()
                        Exit Sub

                    End If

                Else

                    Instrucc = "insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & USR_VariablesGlobalesProyecto.IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',0,1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", Accion, True) & ")"

                    ' A failed insert on the budget side breaks into the debugger as well.
                    If Not EJECUTAR_SQL(Instrucc) Then

                        If Debugger.IsAttached Then Debugger.Break()

                    End If

                End If


            Catch ex As Exception

                ' The exception is rethrown with "system row: " and the full exception text, so
                ' the caller receives it.
                Throw New Exception("system row: " & ex.ToString)

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Walks every checkbox on every schema tab and turns its icon state into budget lines. Change
    ''' parts (5) are sent as Nexo "C", and sometimes also as "R". Repair parts (4) lose any "C"
    ''' line and get an "R" line. Parts in state 1 or 3 lose both.
    ''' </summary>
    Private Sub ASIGNAR_ITEMS()

        Dim MANO_OBRA_INCLUIDA As Boolean

        ' When the system parameter PRE_MOCR is "S", labour is treated as included and the user is
        ' not asked.
        If Not PARAMETRO_SISTEMA("PRE_MOCR") = "S" Then

            ' The answers are inverted. "Yes" means labour is not included, so MANO_OBRA_INCLUIDA
            ' becomes False and a second "R" line is sent for each change part.
            If XtraMessageBox.Show("En los casos de items C- (Cambio) desea pasar la Mano de Obra incluída como otro item adicional ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                MANO_OBRA_INCLUIDA = False
            Else
                MANO_OBRA_INCLUIDA = True
            End If

        Else
            MANO_OBRA_INCLUIDA = True
        End If

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            ' The loop looks only at controls placed directly on each tab page. Checkboxes nested
            ' inside other containers are not reached.
            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim Casilla As CheckEdit
                    Casilla = Items
                    ' ImageIndexChecked holds the state set by myClickHandler, SELECCION_ITEM or
                    ' SETEAR_ITEM. The string case labels are compared with that integer through
                    ' implicit conversion.
                    Select Case Casilla.Properties.ImageIndexChecked
                        Case "5" 'SOLO CAMBIAR
                            Daño = "N/A"
                            ' The tag is resolved to its CARGA RAPIDA ITEM and handed to
                            ' DEVOLUCION_ITEM_ESQUEMA before sending. The inserts further on read
                            ' mItemEsquema.Descripcion.
                            USR_SQL.DEVOLUCION_ITEM_ESQUEMA(USR_SQL.DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", Casilla.Tag, True))
                            ' Nexo and Accion must be set before each ENVIA_ITEM_A_PRESUPUESTO
                            ' call, because the article code and the action are built from them.
                            Nexo = "C"
                            Accion = "REPUESTO"
                            ' The tag serves both as the code suffix and as Indice. This keeps the
                            ' code AGREGA_NUEVO_ITEM_A_TABLA inserts equal to the one looked up,
                            ' for example "C-X12" for tag 12.
                            ENVIA_ITEM_A_PRESUPUESTO(Casilla, Casilla.Tag)
                            ' The second call reuses the same schema item with Nexo "R", which
                            ' gives a separate article such as "R-X12".
                            If MANO_OBRA_INCLUIDA = False Then
                                Nexo = "R"
                                Accion = "CAMBIAR Y PINTAR"
                                ENVIA_ITEM_A_PRESUPUESTO(Casilla, Casilla.Tag)
                            End If

                        Case "4" 'SOLO REPARAR
                            ' Before the repair line is added, any existing "C" line for this part
                            ' is deleted. A part moved from change to repair therefore keeps only
                            ' its "R" line.
                            Nexo = "C"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & Casilla.Tag, True)

                            If Not IdArticuloSeleccionado = "..." Then
                                If EXISTE_ITEM_PRESUPUESTO() Then
                                    ELIMINAR_ITEM_PRESUPUESTO(IdArticuloSeleccionado)
                                End If
                            End If

                            ' The schema item is loaded after the deletion and before the send, so
                            ' the insert uses this part's description.
                            USR_SQL.DEVOLUCION_ITEM_ESQUEMA(USR_SQL.DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", Casilla.Tag, True))
                            Nexo = "R"
                            Accion = "REPARAR Y PINTAR"
                            Daño = "N/A"
                            ENVIA_ITEM_A_PRESUPUESTO(Casilla, Casilla.Tag)

                        Case "6" 'TERMINADO
                            ' Finished parts send nothing; the code only breaks into the debugger
                            ' when one is attached.
                            If Debugger.IsAttached Then Debugger.Break()

                        ' Parts in state 1 or 3 have both their "C-X" and "R-X" lines removed from
                        ' the open document, when they are there.
                        Case "1", "3" 'OK - X
                            Daño = "N/A"
                            Nexo = "C"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & Casilla.Tag, True)
                            If Not IdArticuloSeleccionado = "..." Then
                                If EXISTE_ITEM_PRESUPUESTO() Then
                                    ELIMINAR_ITEM_PRESUPUESTO(IdArticuloSeleccionado)
                                End If
                            End If
                            ' Nexo is left as "R" after this case, and the next checkbox's case
                            ' sets it again.
                            Nexo = "R"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & Casilla.Tag, True)
                            If Not IdArticuloSeleccionado = "..." Then
                                If EXISTE_ITEM_PRESUPUESTO() Then
                                    ELIMINAR_ITEM_PRESUPUESTO(IdArticuloSeleccionado)
                                End If
                            End If

                    End Select

                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Sets Checked to Marcar on the checkboxes whose tag matches, and applies the icon and colour
    ''' for SeleccionItemEsquema: C=5, R=4 and T=6 in cyan, X=3 transparent. It handles at most one
    ''' matching box per tab.
    ''' </summary>
    Private Sub SELECCION_ITEM(Tag As String, Marcar As Boolean)

        ' This holds the name of the tab that last had a match. A second box with the same tag on
        ' that tab is skipped, while the first match on the next tab is still handled.
        Dim NombreSolapaUltimoITEM As String = ""

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim Casilla As CheckEdit
                    Casilla = Items

                    If Casilla.Tag = Tag And Not NombreSolapaUltimoITEM = SOLAPA.Name Then

                        ' Checked follows Marcar whatever the selection code is, including "X".
                        Casilla.Checked = Marcar

                        Select Case USR_VariablesGlobalesProyecto.SeleccionItemEsquema

                            Case "C"

                                If Not NombreSolapaUltimoITEM = SOLAPA.Name Then
                                    Casilla.Properties.ImageIndexChecked = 5
                                    Casilla.BackColor = Color.Cyan
                                End If

                            Case "R"
                                Casilla.Properties.ImageIndexChecked = 4
                                Casilla.BackColor = Color.Cyan

                            Case "T"
                                Casilla.Properties.ImageIndexChecked = 6
                                Casilla.BackColor = Color.Cyan

                            Case "X"
                                Casilla.Properties.ImageIndexChecked = 3
                                Casilla.BackColor = Color.Transparent

                        End Select

                        'marcamos el ultima solapa que trabajamos

                        NombreSolapaUltimoITEM = SOLAPA.Name

                    End If

                End If
            Next

        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the checkbox states from the lines already in the open package or budget grid. Each
    ''' line's article code is split into its Nexo letter and part tag.
    ''' </summary>
    Sub CARGAR_ITEMS_DEL_PRESUPUESTO()

        Dim CodigoArticulo As String
        Dim TagParte As String
        ' This local Nexo hides the Nexo that the insert methods use, so loading does not change
        ' it.
        Dim Nexo As String
        Dim Largo As Integer

        ' Largo is RowCount - 2, so the loop covers rows 0 to RowCount-2 and leaves out the last
        ' row. With RowCount 5, rows 0 to 3 are read; with RowCount 0 or 1 nothing is read.
        If EstaAbierto(AbmPaquetes) Then
            Largo = AbmPaquetes.GridViewITEMS.RowCount - 2
        Else
            Largo = Presupuestos.GridViewITEMS.RowCount - 2
        End If

        For I = 0 To Largo

            If EstaAbierto(AbmPaquetes) Then
                CodigoArticulo = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", AbmPaquetes.GridViewITEMS.GetRowCellValue(I, "ID_ARTICULO"), False)
            Else
                CodigoArticulo = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", Presupuestos.GridViewITEMS.GetRowCellValue(I, "ID_ARTICULO"), False)
            End If

            ' For code "C-X12", Mid(…,1,1) gives "C". Position 4 for Len-3 characters gives "12",
            ' which is then compared with each checkbox tag.
            Nexo = Mid(CodigoArticulo, 1, 1)

            TagParte = Mid(CodigoArticulo, 4, Len(CodigoArticulo) - 3)

            For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages
                For Each Items In SOLAPA.Controls
                    If TypeOf (Items) Is CheckEdit Then
                        Dim Casilla As CheckEdit
                        Casilla = Items
                        If TagParte = Casilla.Tag Then
                            ' The transitions make "C" win over "R" in either order. If "R" is
                            ' read first, 1 goes to 4 and the following "C" turns 4 into 5. If "C"
                            ' is read first, 1 goes to 5 and the following "R" leaves 5 unchanged.
                            Select Case Casilla.Properties.ImageIndexChecked
                                Case 1 'OK
                                    Select Case Nexo
                                        Case "C"
                                            Casilla.Checked = True
                                            ' SETEAR_ITEM copies the icon to every box with this
                                            ' tag on every tab. The other boxes get the same icon,
                                            ' but their Checked and BackColor are not changed.
                                            SETEAR_ITEM(Casilla.Tag, 5)
                                            Casilla.BackColor = Color.Cyan
                                        Case "R"
                                            Casilla.Checked = True
                                            SETEAR_ITEM(Casilla.Tag, 4)
                                            Casilla.BackColor = Color.Cyan
                                    End Select
                                ' In state 4, "C" still raises the box to 5.
                                Case 4 'S/REPARAR
                                    Select Case Nexo
                                        Case "R"
                                            Casilla.Checked = True
                                            SETEAR_ITEM(Casilla.Tag, 4)
                                            Casilla.BackColor = Color.Cyan
                                        Case "C"
                                            Casilla.Checked = True
                                            SETEAR_ITEM(Casilla.Tag, 5)
                                            Casilla.BackColor = Color.Cyan
                                    End Select
                                ' In state 5 the box stays a change whatever the Nexo of the line.
                                Case 5 'REMP/CAMBIAR
                                    Casilla.Checked = True
                                    SETEAR_ITEM(Casilla.Tag, 5)
                                    Casilla.BackColor = Color.Cyan
                            End Select
                        End If
                    End If
                Next

            Next

        Next

    End Sub

    ''' <summary>
    ''' Mouse handler for schema checkboxes. Every click shows the CARGA RAPIDA ITEM for the tag in
    ''' lblDescripcionParte, and a left click also opens the selector and applies the chosen state.
    ''' </summary>
    Private Sub myClickHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim mElement As CheckEdit = CType(sender, CheckEdit)

        lblDescripcionParte.Text = DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", mElement.Tag, True)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The dialog is modal. Its result is read from
            ' USR_VariablesGlobalesProyecto.SeleccionItemEsquema, not from the dialog's return
            ' value.
            SelectorItemEsquema.ShowDialog()

            ' When the selection is not C, R, T or X, no case applies and the box keeps its
            ' current icon.
            Select Case USR_VariablesGlobalesProyecto.SeleccionItemEsquema

                Case "C"
                    mElement.Properties.ImageIndexChecked = 5 'MARCAR REMPLAZAR
                    mElement.BackColor = Color.Cyan
                    mElement.Checked = True
                Case "R"
                    mElement.Properties.ImageIndexChecked = 4 'MARCAR REPARAR
                    mElement.BackColor = Color.Cyan
                    mElement.Checked = True
                Case "T"
                    mElement.Properties.ImageIndexChecked = 6 'MARCAR TERMINADO
                    mElement.BackColor = Color.Cyan
                    mElement.Checked = True
                Case "X"
                    mElement.Properties.ImageIndexChecked = 3 'DESMARCAR
                    mElement.BackColor = Color.Transparent
                    mElement.Checked = False

            End Select

            ' The selector is disposed after each use, and the state has already been copied to
            ' the box by this point.
            SelectorItemEsquema.Dispose()

            ' The chosen icon is spread to every box with the same tag on all tabs, so a part
            ' shown on several tabs carries one state.
            SETEAR_ITEM(mElement.Tag, mElement.Properties.ImageIndexChecked)

        End If

    End Sub

    ''' <summary>
    ''' Sets ImageIndexChecked to Icono on every CheckEdit whose tag equals Tag, on every tab.
    ''' Checked and BackColor are left unchanged. Only controls directly on a tab page are visited.
    ''' </summary>
    Private Sub SETEAR_ITEM(ByVal Tag As String, ByVal Icono As Integer)

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim Casilla As CheckEdit
                    Casilla = Items

                    If Casilla.Tag = Tag Then

                        Casilla.Properties.ImageIndexChecked = Icono

                    End If

                End If

            Next

        Next

    End Sub

End Class
