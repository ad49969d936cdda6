' Deletes the focused row of the grid panel from the database, with per-grid guards, an edit lock,
' and the dependent-row deletes that must come first; it also handles the search button, keyboard
' search shortcuts and a row-refresh button. ELIMINAR_FILA_ACTIVA runs in order: guard checks,
' lock check, reserved-record checks, taking the lock, confirmation, referential check, dependent
' deletes, the main DELETE, then releasing the lock. The shared field NombreTablaGrillaPanel is
' turned into a database table name only around the DELETE and turned back afterwards, so other
' methods keep seeing the display name. IdRegistroActual holds the key of the row being deleted
' and is passed to every lock call.
Option Explicit On
Imports System.Data.SqlClient
Imports LanraTro.USR_VariablesGlobalesMDI
Imports System.IO

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Métodos"


    ''' <summary>
    ''' Returns without doing anything for grids that are never deleted from here, for an empty
    ''' grid, or when no row is focused on a grid that has rows. Otherwise the prompt, log and grid
    ''' update all act on the focused row.
    ''' </summary>
    Public Sub ELIMINAR_FILA_ACTIVA()

        If NombreTablaGrillaPanel = "Inspecciones" Then Exit Sub
        If NombreTablaGrillaPanel = "Seguimientos" Then Exit Sub
        If NombreTablaGrillaPanel = "Recibos" Or NombreTablaGrillaPanel = "OP" Then Exit Sub
        If NombreTablaGrillaPanel = "Repuestos Pendientes" Or NombreTablaGrillaPanel = "Vencimientos OT" Then Exit Sub
        ' VB string comparison treats Nothing as an empty string, so both Nothing and "" end the
        ' method here.
        If NombreTablaGrillaPanel = Nothing Then Exit Sub
        If GridView1.RowCount < 1 Then Exit Sub 'sale de este procedimiento si la grilla posee cero filas
        'variable para almacenar el identificador del elemento eliminado de la grilla
        Dim ElementoEliminado As String = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(1))
        ' Campos(0) is the key column; its value goes into IdRegistroActual, which the lock calls
        ' and every WHERE clause below depend on.
        IdRegistroActual = GridView1.GetDataRow(GridView1.FocusedRowHandle)(Campos(0))

        'TABLA PARA CONTROL DE BLOQUEO
        Dim TablaBloqueo As String
        ' Maps the grid's display name to the name used by the lock check; any grid not listed is
        ' checked under its own display name.
        Select Case NombreTablaGrillaPanel
            Case "Vehículos Estructura"
                TablaBloqueo = "VEHICULOS-ESTRUCTURA"
            Case "Vehículos"
                TablaBloqueo = "VEHICULOS"
            Case "Presupuestos"
                TablaBloqueo = "PRE"
            Case "Ot"
                TablaBloqueo = "OT"
            Case "Paquetes"
                TablaBloqueo = "PAQ"
            Case "Depósitos"
                TablaBloqueo = "DEPOSITOS"
            Case "PROFORMAS"
                TablaBloqueo = "PROFORMAS"
            Case "Inspecciones"
                TablaBloqueo = "INSPECCIONES"
            Case Else
                TablaBloqueo = NombreTablaGrillaPanel
        End Select

        'BORRADO DE REGISTRO
        If REGISTRO_BLOQUEADO(TablaBloqueo, IdRegistroActual) = True Then
            ' Stops before any lock is taken, so there is nothing to release on this path.
            DevExpress.XtraEditors.XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            Dim Msg As String
            'VALIDACIONES PREVIAS
            If ElementoEliminado = "0" And NombreTablaGrillaPanel = "Depósitos" Then
                ' In the Depósitos grid, a row whose Campos(1) value is "0" is reserved and is
                ' never deleted.
                DevExpress.XtraEditors.XtraMessageBox.Show("El registro seleccionado no se puede eliminar, se encuentra reservado por el sistema.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            Else
                If ElementoEliminado <> "N/A" Or ElementoEliminado <> "SEGURO N/A" And NombreTablaGrillaPanel = "Entidades" Then
                    ' And binds tighter than Or in VB, so "N/A" is refused in any grid, while
                    ' "SEGURO N/A" is refused only in Entidades.
                    If ElementoEliminado = "N/A" Or ElementoEliminado = "SEGURO N/A" And NombreTablaGrillaPanel = "Entidades" Then
                        If DevExpress.XtraEditors.XtraMessageBox.Show("El registro a eliminar se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            BORRAR_BLOQUEO(NombreTablaGrillaPanel, IdRegistroActual)
                            Exit Sub
                        End If
                    End If

                    If NombreTablaGrillaPanel = "Articulos" Then
                        ' Campos(10) holds the article's stock; for example 3.5 blocks the delete,
                        ' while 0 or a negative value lets it continue.
                        If CDbl(GridView1.GetDataRow(GridView1.FocusedRowHandle)(Campos(10))) > 0 Then
                            DevExpress.XtraEditors.XtraMessageBox.Show("El artículo seleccionado no se puede eliminar posee un stock positivo, debe setear a cero dicho stock.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        Else
                            Dim CodigoInterno As String = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1)).ToString.ToUpper
                            ' The code is upper-cased first, so "oaj" in the grid matches "OAJ"
                            ' and is refused like the other reserved codes.
                            If CodigoInterno = "OAJ" OrElse CodigoInterno = "MAJ" OrElse CodigoInterno = "CAJ" OrElse CodigoInterno = "RAJ" OrElse CodigoInterno = "CHQRECH" OrElse CodigoInterno = "EXENTO" Then

                                DevExpress.XtraEditors.XtraMessageBox.Show("El registro a eliminar se encuentra reservado por el sistema.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If
                    End If

                    ' The lock is taken only after every validation has passed, so the early exits
                    ' above have no lock to release.
                    INGRESAR_BLOQUEO(NombreTablaGrillaPanel, IdRegistroActual)

                    ' MENSAJE ANTES DE ELIMINAR REGISTRO

                    Select Case NombreTablaGrillaPanel
                        Case "Articulos"
                            ' Builds the confirmation text from grid columns that differ per grid;
                            ' any other grid shows the Campos(1) value.
                            Msg = "Desea eliminar el artículo [ " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(1)) & " ] - " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(2))
                        Case "Presupuestos"
                            Msg = "Desea eliminar el presupuesto [ " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(3)) & " ] - Patente " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(4))
                        Case "Ot"
                            Msg = "Desea eliminar la orden de trabajo [ " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(4)) & " ] - " & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(4))
                        Case Else
                            Msg = "Desea eliminar el registro " & ElementoEliminado
                    End Select

                    ' Cancel happens before the Try block, so the lock has to be released here by
                    ' hand instead of by the Finally.
                    If DevExpress.XtraEditors.XtraMessageBox.Show(Msg & " ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                        BORRAR_BLOQUEO(NombreTablaGrillaPanel, IdRegistroActual)
                        Exit Sub
                    Else
                        Try
                            ' The lock taken above is held through the referential check and the
                            ' deletes below, and released once they finish.

                            If INTEGRIDAD_REFERENCIAL("[" & NombreTablaGrillaPanel & "]", IdRegistroActual) = False Then
                                ' A related record blocks the delete: an error is shown on the
                                ' Campos(1) column, nothing is deleted, and the Finally releases
                                ' the lock.
                                GridView1.SetColumnError(GridView1.Columns(Campos(1)), "El registro en cuestión se encuentra relacionado con otros registros, elimine dichos registros e intentelo nuevamente.", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                            Else
                                'GUARDO NRO_CLIENTE PROXIMO A BORRAR, PARA LUEGO ELIMINAR REGISTROS EN [CLIENTES-IB]
                                If NombreTablaGrillaPanel = "Clientes" Then
                                    ' The client number is read while the CLIENTES row still
                                    ' exists, because [CLIENTES-IB] rows are matched by number,
                                    ' not by ID.
                                    Dim NRO_CLIENTE_BORRADO As String = DEVOLUCION_PRIMARIA_SQL("Select ID_CLIENTE,NRO_CLIENTE from [CLIENTES] where ID_CLIENTE=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "NRO_CLIENTE")
                                    ' Single quotes are doubled so the number can sit inside a SQL
                                    ' string literal.
                                    If EJECUTAR_SQL("delete from [CLIENTES-IB] WHERE NRO_CLIENTE='" & Replace(NRO_CLIENTE_BORRADO, "'", "''") & "'") = False Then
                                        ' A failed dependent delete releases the lock and stops
                                        ' before the main DELETE.
                                        Exit Sub
                                    End If
                                    ' This log entry is written before the main DELETE runs, so it
                                    ' is recorded even if that DELETE later fails.
                                    INGRESAR_REGISTRO_ELIMINACION("CLIENTES", NRO_CLIENTE_BORRADO)
                                End If 'chequeo nombretabla clientes


                                If NombreTablaGrillaPanel = "Presupuestos" Then
                                    ' The code treats "..." as meaning no [PRE-CP] row exists; any
                                    ' other value blocks the delete.
                                    Dim IdPreCp As String = DEVOLUCION_PRIMARIA_SQL("Select ID_PRE from [PRE-CP] where ID_PRE=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "ID_PRE")
                                    If IdPreCp <> "..." Then
                                        DevExpress.XtraEditors.XtraMessageBox.Show("El presupuesto en cuestión posee comprobantes asociados, no se puede eliminar dicho presupuesto.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Exit Sub
                                    Else
                                        Dim REFERENCIA_BORRADA As String = DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,REFERENCIA from [PRE] where ID_PRE=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "REFERENCIA")
                                        ' The dependent rows go in this order: photos and events
                                        ' by REFERENCIA, and items and appointments by ID_PRE. A
                                        ' failed step exits through the Finally, and this method
                                        ' does not undo the steps that already ran.
                                        If EJECUTAR_SQL("delete from [FOTOS] WHERE REFERENCIA='" & Replace(REFERENCIA_BORRADA, "'", "''") & "'") = False Then
                                            Exit Sub
                                        End If
                                        If EJECUTAR_SQL("delete from [PRE ITEMS] WHERE ID_PRE=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) = False Then
                                            Exit Sub
                                        End If
                                        If EJECUTAR_SQL("delete from [Appointments] WHERE ID_PRE=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) = False Then
                                            Exit Sub
                                        End If
                                        'BORRADO TEXTOS SUCESOS
                                        If EJECUTAR_SQL("delete from [SUCESOS] WHERE REFERENCIA='" & Replace(REFERENCIA_BORRADA, "'", "''") & "'") = False Then
                                            Exit Sub
                                        End If

                                        'SACO DE LA CARPETA DE IMAGENES LAS FOTOS ASOCIADAS AL PRESUPUESTO
                                        If Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS + REFERENCIA_BORRADA + "\adjuntos") = True Then
                                            ' The folder is renamed rather than deleted, and only
                                            ' when it has an adjuntos subfolder. For example,
                                            ' reference ABC at second 7 and millisecond 45 becomes
                                            ' ABC_BAK745. The rename happens before the main
                                            ' DELETE runs.
                                            My.Computer.FileSystem.RenameDirectory(USR_VariablesGlobalesProyecto.PathIMGFOTOS + REFERENCIA_BORRADA, REFERENCIA_BORRADA + "_BAK" + Now.Second.ToString + Now.Millisecond.ToString)
                                        End If
                                    End If
                                End If

                                ' An OT needs its photos deleted, the OT_B flag of its linked
                                ' budget cleared, and its items deleted before the OT row itself
                                ' goes.
                                If NombreTablaGrillaPanel = "Ot" Then
                                    'BORRADO DE FOTOS
                                    Dim REFERENCIA_BORRADA_OT As String = DEVOLUCION_PRIMARIA_SQL("Select ID_OT,REFERENCIA from [OT] where ID_OT=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "REFERENCIA")
                                    If EJECUTAR_SQL("delete from [FOTOS] WHERE REFERENCIA='" & Replace(REFERENCIA_BORRADA_OT, "'", "''") & "'") = False Then Exit Sub

                                    Dim ID_PRE_DE_LA_OT As String = DEVOLUCION_PRIMARIA_SQL("Select ID_OT,ID_PRE from [OT] where ID_OT=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "ID_PRE")
                                    ' CInt throws if ID_PRE is not numeric; the exception leaves
                                    ' through the Finally, so the lock is still released.
                                    If EJECUTAR_SQL("UPDATE [PRE] set OT_B=0 where ID_PRE=" & CInt(ID_PRE_DE_LA_OT)) = False Then Exit Sub

                                    If EJECUTAR_SQL("delete from [OT ITEMS] WHERE ID_OT=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) = False Then Exit Sub
                                End If


                                ' Appointments that point to the vehicle are deleted before the
                                ' vehicle row.
                                If NombreTablaGrillaPanel = "Vehículos" Then
                                    If EJECUTAR_SQL("delete from [Appointments] WHERE ID_VEHICULO=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) = False Then
                                        Exit Sub
                                    End If
                                End If

                                ' Package items are deleted before the package header row in
                                ' [PAQ].
                                If NombreTablaGrillaPanel = "Paquetes" Then
                                    If EJECUTAR_SQL("delete from [PAQ ITEMS] WHERE ID_PAQ=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) = False Then
                                        Exit Sub
                                    End If
                                End If

                                'GUARDO NRO_PROVEEDOR PROXIMO A BORRAR, PARA LUEGO ELIMINAR REGISTROS EN [PROVEEDORES-IB]
                                If NombreTablaGrillaPanel = "Proveedores" Then
                                    ' As with clients, the provider number is read first so that
                                    ' [PROVEEDORES-IB] rows can be matched by number.
                                    Dim NRO_PROVEEDOR_BORRADO As String = DEVOLUCION_PRIMARIA_SQL("Select ID_PROVEEDOR,NRO_PROVEEDOR from [PROVEEDORES] where ID_PROVEEDOR=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "NRO_PROVEEDOR")
                                    If EJECUTAR_SQL("delete from [PROVEEDORES-IB] WHERE NRO_PROVEEDOR='" & Replace(NRO_PROVEEDOR_BORRADO, "'", "''") & "'") = False Then
                                        Exit Sub
                                    End If
                                End If

                                If NombreTablaGrillaPanel = "Entidades" Then
                                    Dim NRO_ENTIDAD_BORRADO As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,NRO_ENTIDAD from [ENTIDADES] where ID_ENTIDAD=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0)), "NRO_ENTIDAD")
                                End If

                                ' ELIMINO REGISTRO
                                If NombreTablaGrillaPanel = "Presupuestos" Then NombreTablaGrillaPanel = "Pre"
                                ' Together with the lines around it, swaps the display name for
                                ' the real table name used in the DELETE. The names are swapped
                                ' back right after the DELETE.
                                If NombreTablaGrillaPanel = "Vehículos" Then NombreTablaGrillaPanel = "Vehiculos"
                                If NombreTablaGrillaPanel = "Tarjetas de Crédito" Then NombreTablaGrillaPanel = "TARJETAS CREDITO"
                                If NombreTablaGrillaPanel = "Paquetes" Then NombreTablaGrillaPanel = "PAQ"
                                If NombreTablaGrillaPanel = "EP" Then NombreTablaGrillaPanel = "ESTADOS PRE"
                                If NombreTablaGrillaPanel = "Depósitos" Then NombreTablaGrillaPanel = "DEPOSITOS"

                                ' Builds, for example for Paquetes with key 12, "DELETE from [PAQ]
                                ' where [<key column>]=12". The grid row is removed only if this
                                ' returns True.
                                If ELIMINAR_REGISTRO_GENERAL("DELETE from [" & NombreTablaGrillaPanel & "] where [" & Campos(0) & "]=" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(0))) Then
                                    Dim Elemento As String
                                    Select Case NombreTablaGrillaPanel
                                        Case "Pre"
                                            ' The row is still in the grid at this point, so its
                                            ' columns 3, 4 and 6 can be joined with " / " for the
                                            ' log.
                                            Elemento = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(3)) & " / " & _
                                                GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(4)) & " / " & _
                                                GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(6))
                                        Case Else
                                            Elemento = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, Campos(1))
                                    End Select
                                    ' Logs the deletion under the database table name, for example
                                    ' "Pre", because the name has not been swapped back yet.
                                    INGRESAR_REGISTRO_ELIMINACION(NombreTablaGrillaPanel, Elemento)
                                    'SACO FILA DE GRILLADE LA GRILLA
                                    GridView1.DeleteRow(GridView1.FocusedRowHandle)
                                    ' The grid row is removed only after the database delete has
                                    ' succeeded, so the grid and the table stay in step.
                                    GridView1.LayoutChanged()
                                    ' ACTUALIZA CONTADOR
                                    ACTUALIZA_CONTADOR_REGISTROS()

                                End If

                                'VARIABLE GLOBAL NOMBRE TABLA
                                If NombreTablaGrillaPanel = "Pre" Then NombreTablaGrillaPanel = "Presupuestos"
                                ' Restores the display name before the Finally, so BORRAR_BLOQUEO
                                ' gets the same name that INGRESAR_BLOQUEO got.
                                If NombreTablaGrillaPanel = "Vehiculos" Then NombreTablaGrillaPanel = "Vehículos"
                                If NombreTablaGrillaPanel = "TARJETAS CREDITO" Then NombreTablaGrillaPanel = "Tarjetas de Crédito"
                                If NombreTablaGrillaPanel = "PAQ" Then NombreTablaGrillaPanel = "Paquetes"
                                If NombreTablaGrillaPanel = "ESTADOS PRE" Then NombreTablaGrillaPanel = "EP"
                                If NombreTablaGrillaPanel = "DEPOSITOS" Then NombreTablaGrillaPanel = "Depósitos"

                            End If
                        Finally
                            ' The Finally also runs on every Exit Sub and every exception inside
                            ' the Try.
                            BORRAR_BLOQUEO(NombreTablaGrillaPanel, IdRegistroActual)
                        End Try

                        ' Runs after the lock has been released and changes the shared grid name
                        ' that later code will see.
                        If NombreTablaGrillaPanel = "PA" Then NombreTablaGrillaPanel = "Alquileres"

                    End If
                Else
                    If ElementoEliminado = "N/A" Or ElementoEliminado = "SEGURO N/A" And NombreTablaGrillaPanel = "Entidades" Then
                        If DevExpress.XtraEditors.XtraMessageBox.Show("El registro a eliminar se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            BORRAR_BLOQUEO(NombreTablaGrillaPanel, IdRegistroActual)
                            Exit Sub
                        End If
                    End If
                End If
            End If '-------------------------------------------------

        End If

    End Sub

    ''' <summary>
    ''' Sets the shared EsProveedor flag from the current grid before searching; grids other than
    ''' Clientes and Proveedores leave the flag unchanged.
    ''' </summary>
    Private Sub BUSCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUSCAR.Click

        If NombreTablaGrillaPanel = "Clientes" Then USR_VariablesGlobalesProyecto.EsProveedor = False
        If NombreTablaGrillaPanel = "Proveedores" Then USR_VariablesGlobalesProyecto.EsProveedor = True

        ' In simple-add mode the find panel is not opened.
        If USR_VariablesGlobalesProyecto.ModoAddSimple = False Then
            GridView1.ShowFindPanel()
        End If

    End Sub

    ''' <summary>
    ''' Enter pressed in the find box moves the focus down into the results instead of being handled
    ''' normally. Ctrl+B opens the same search as the button.
    ''' </summary>
    Private Sub GrillaPanel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'BUSQUEDA TIPO FindControl()
        If e.KeyCode = Keys.Enter AndAlso Me.ActiveControl.Name = "FindControl" Then
            ' Sends a Down arrow key so the selection moves from the find box to the grid rows.
            SendKeys.Send("{DOWN}")
            e.Handled = True
            Exit Sub
        End If

        'BUSQUEDA
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.B Then BUSCAR_Click(Nothing, Nothing) : Exit Sub

    End Sub

    ''' <summary>
    ''' Reloads the focused row from the data source.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        REFRESCA_FILA_ACTUAL()
    End Sub


#End Region

End Class
