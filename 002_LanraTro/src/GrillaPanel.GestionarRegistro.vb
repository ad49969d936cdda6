' Opens the row focused in the grid for editing, with checks and a record lock around the edit.
' The panel's display name is first mapped to the table or view name used for the existence check
' and the lock. Then the row's id is read, the code confirms the row still exists with
' CANTIDAD_REGISTROS, and it makes sure no other user holds the lock. After that it locks the row
' with INGRESAR_BLOQUEO, shows the matching form or VISUALIZAR_ABM, refreshes the grid row, and
' releases the lock with BORRAR_BLOQUEO. The shared values IdRegistroActual, mbModoConsulta,
' EsProveedor, ModoAddSimple and TipoMovimiento are set before each dialog opens.
Imports System.Data.SqlClient
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_Reportes
Imports LanraTro.tituloReportes

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Does nothing useful unless GridView1 has a focused row and Campos holds the key field names
    ''' of the current panel, because every branch reads the id from that row.
    ''' </summary>
    Private Sub GESTIONAR_REGISTRO()
        Dim NroRegistro As String
        Dim NombreTablaGrillaPanelNUEVA As String

        ' Maps the display name to a table or view name, and several names can map to the same
        ' one. For example, "Ot" and "Vencimientos OT" both become "OT". Names not listed pass
        ' through unchanged, so "Repuestos Pendientes" keeps its name and takes the first branch
        ' below.
        Select Case NombreTablaGrillaPanel
            Case "Movimientos" : NombreTablaGrillaPanelNUEVA = "CS"
            Case "Tarjetas de Crédito" : NombreTablaGrillaPanelNUEVA = "TARJETAS CREDITO"
            Case "Depósitos" : NombreTablaGrillaPanelNUEVA = "DEPOSITOS"
            Case "Vehículos Estructura" : NombreTablaGrillaPanelNUEVA = "VEHICULOS-ESTRUCTURA"
            Case "Vehículos" : NombreTablaGrillaPanelNUEVA = "VEHICULOS"
            Case "Presupuestos" : NombreTablaGrillaPanelNUEVA = "PRE"
            Case "Ot" : NombreTablaGrillaPanelNUEVA = "OT"
            Case "Paquetes" : NombreTablaGrillaPanelNUEVA = "PAQ"
            Case "Vencimientos OT" : NombreTablaGrillaPanelNUEVA = "OT"
            Case "Seguimientos" : NombreTablaGrillaPanelNUEVA = "VISTA SEGUIMIENTOS"
            Case "Recibos" : NombreTablaGrillaPanelNUEVA = "VISTA REC"
            Case "OP" : NombreTablaGrillaPanelNUEVA = "VISTA OP"
            Case "EP" : NombreTablaGrillaPanelNUEVA = "ESTADOS PRE"
            Case "PROFORMAS" : NombreTablaGrillaPanelNUEVA = "PROFORMAS"
            Case "Inspecciones" : NombreTablaGrillaPanelNUEVA = "INSPECCIONES"
            Case Else : NombreTablaGrillaPanelNUEVA = NombreTablaGrillaPanel
        End Select

        ' Only "Repuestos Pendientes" gets its own handling here, and every other mapped name goes
        ' through the generic check-and-lock path.
        Select Case NombreTablaGrillaPanelNUEVA
            Case "Repuestos Pendientes"
                ' For this panel the id comes from the second field, Campos(1). The existence
                ' check runs against the [OT] table on ID_OT, and the lock uses the name "Ot", so
                ' the edit opens the linked work order rather than the grid row itself.
                IdRegistroActual = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1))
                ' A count below 1 means the row was deleted elsewhere. The code then resets
                ' IdRegistroActual to -1, reloads the grid and leaves without locking anything.
                If CANTIDAD_REGISTROS("Select ID_OT from [OT] where ID_OT=" & IdRegistroActual) < 1 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El registro actual fué eliminado por otro usuario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    IdRegistroActual = -1
                    Refrescar_Click(Nothing, Nothing)
                    Exit Sub
                End If

                ' NroRegistro keeps a local copy of the id, so the lock released at the end names
                ' the same record that was locked, whatever IdRegistroActual holds after the
                ' dialog.
                NroRegistro = IdRegistroActual
                If REGISTRO_BLOQUEADO("Ot", IdRegistroActual) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    INGRESAR_BLOQUEO("Ot", NroRegistro)
                    mbModoConsulta = False
                    EsProveedor = False
                    ModoAddSimple = False
                    IdRegistroActual = NroRegistro
                    ' Dispose runs straight after the modal dialog closes, so the form instance
                    ' used here does not carry its state into the next time it is shown.
                    OrdenTrabajo.ShowDialog()
                    OrdenTrabajo.Dispose()
                    ' The grid row is refreshed while the lock is still held, and the lock is
                    ' released only after that.
                    REFRESCA_FILA_ACTUAL()
                    BORRAR_BLOQUEO("Ot", NroRegistro)
                End If
            Case Else
                ' The generic path reads the id from the first field and builds the check query
                ' from that field and the mapped name. For example, "Recibos" with id 12 gives
                ' "Select <field> from [VISTA REC] where <field>=12".
                IdRegistroActual = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(0))
                If CANTIDAD_REGISTROS("Select " & Campos(0) & " from [" & NombreTablaGrillaPanelNUEVA & "] where " & Campos(0) & "=" & IdRegistroActual) < 1 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El registro actual fué eliminado por otro usuario.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    IdRegistroActual = -1
                    Refrescar_Click(Nothing, Nothing)
                    Exit Sub
                End If

                NroRegistro = IdRegistroActual
                ' A row that is already locked only gets a warning, and no lock is taken or
                ' released on this path.
                If REGISTRO_BLOQUEADO(NombreTablaGrillaPanelNUEVA, IdRegistroActual) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else

                    ' This dispatch uses the original display name, not the mapped one, so panels
                    ' that share a table, such as "Ot" and "Vencimientos OT", still get their own
                    ' case.
                    Select Case NombreTablaGrillaPanel
                        Case "Movimientos"
                            INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            ModoAddSimple = False
                            IdRegistroActual = NroRegistro
                            ' TipoMovimiento is read from the row's "TM" column before
                            ' ComprobantesStock opens.
                            TipoMovimiento = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TM")
                            ComprobantesStock.ShowDialog()
                            ComprobantesStock.Dispose()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                        Case "Depósitos"
                            ' A deposit whose third field equals "N/A" is treated as a system
                            ' record, so it is never locked or opened.
                            If GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(2)) <> "N/A" Then
                                INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                                VISUALIZAR_ABM()
                                REFRESCA_FILA_ACTUAL()
                                BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            Else
                                DevExpress.XtraEditors.XtraMessageBox.Show("El registro N/A se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Case "EP"
                            ' Only rows whose SISTEMA_B text starts with "F", such as "False", can
                            ' be edited, and any other value is rejected as a system record.
                            If Not GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("SISTEMA_B").ToString.StartsWith("F") Then
                                DevExpress.XtraEditors.XtraMessageBox.Show("El registro se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Else
                                ' Even editable status rows are refused when their second field is
                                ' "N/A".
                                If GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1)) <> "N/A" Then
                                    INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                                    VISUALIZAR_ABM()
                                    REFRESCA_FILA_ACTUAL()
                                    BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                                Else
                                    DevExpress.XtraEditors.XtraMessageBox.Show("El registro N/A se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        Case "Presupuestos"
                            ' The permission check runs before any lock is taken, so a refused
                            ' user leaves no lock behind.
                            If Not AUTORIZAR_PERMISO("VE_CONS_PRE") Then
                                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If

                            ' The body runs at least once and repeats while IdPreDuplicado is not
                            ' "-1". Each pass locks and unlocks NroRegistro, but it opens the
                            ' duplicated budget when one is set. For example, if a dialog leaves
                            ' IdPreDuplicado at "57", the next pass opens 57, and a pass that ends
                            ' with "-1" stops the loop.
                            Do
                                INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                                mbModoConsulta = False
                                EsProveedor = False
                                ModoAddSimple = False
                                If IdPreDuplicado <> "-1" Then
                                    IdRegistroActual = IdPreDuplicado
                                Else
                                    IdRegistroActual = NroRegistro
                                End If

                                Presupuestos.ShowDialog()
                                Presupuestos.Dispose()
                                REFRESCA_FILA_ACTUAL()
                                BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            Loop Until IdPreDuplicado = "-1"
                        ' Work orders open in OrdenTrabajo with consultation, supplier and
                        ' simple-add modes all cleared, the same setup as in the "Repuestos
                        ' Pendientes" branch above.
                        Case "Ot"
                            INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            mbModoConsulta = False
                            EsProveedor = False
                            ModoAddSimple = False
                            IdRegistroActual = NroRegistro
                            OrdenTrabajo.ShowDialog()
                            OrdenTrabajo.Dispose()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                        ' Packages follow the same lock, dialog, refresh and unlock order, but
                        ' open AbmPaquetes.
                        Case "Paquetes"
                            INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            mbModoConsulta = False
                            EsProveedor = False
                            ModoAddSimple = False
                            IdRegistroActual = NroRegistro
                            AbmPaquetes.ShowDialog()
                            AbmPaquetes.Dispose()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                        Case "Repuestos Pendientes"
                            INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            mbModoConsulta = False
                            EsProveedor = False
                            ModoAddSimple = False
                            IdRegistroActual = NroRegistro
                            OrdenTrabajo.ShowDialog()
                            OrdenTrabajo.Dispose()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                        ' Due-date rows open the same OrdenTrabajo form as "Ot", locked under the
                        ' mapped name "OT".
                        Case "Vencimientos OT"
                            INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            mbModoConsulta = False
                            EsProveedor = False
                            ModoAddSimple = False
                            IdRegistroActual = NroRegistro
                            OrdenTrabajo.ShowDialog()
                            OrdenTrabajo.Dispose()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                        ' The lock name is given literally as "SEG" rather than taken from the
                        ' mapped name "VISTA SEGUIMIENTOS".
                        Case "Seguimientos"
                            INGRESAR_BLOQUEO("SEG", NroRegistro)
                            VISUALIZAR_ABM()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO("SEG", NroRegistro)
                        ' Receipts take their lock under "RECIBOS", while the existence check
                        ' above used the view "VISTA REC".
                        Case "Recibos"
                            INGRESAR_BLOQUEO("RECIBOS", NroRegistro)
                            VISUALIZAR_ABM()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO("RECIBOS", NroRegistro)
                        ' Payment orders lock under "ORDEN PAGO", while the existence check used
                        ' "VISTA OP".
                        Case "OP"
                            INGRESAR_BLOQUEO("ORDEN PAGO", NroRegistro)
                            VISUALIZAR_ABM()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO("ORDEN PAGO", NroRegistro)
                        ' Proformas lock under the singular name "PROFORMA".
                        Case "PROFORMAS"
                            INGRESAR_BLOQUEO("PROFORMA", NroRegistro)
                            VISUALIZAR_ABM()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO("PROFORMA", NroRegistro)
                        ' Inspections lock under "Inspecciones", the display name, rather than the
                        ' mapped "INSPECCIONES".
                        Case "Inspecciones"
                            INGRESAR_BLOQUEO("Inspecciones", NroRegistro)
                            VISUALIZAR_ABM()
                            REFRESCA_FILA_ACTUAL()
                            BORRAR_BLOQUEO("Inspecciones", NroRegistro)
                        Case Else
                            ' Both comparisons are always evaluated because And does not
                            ' short-circuit. A row whose second field is "N/A" or "SEGURO N/A" is
                            ' reserved and never locked.
                            If GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1)) <> "N/A" And GridView1.GetDataRow(GridView1.FocusedRowHandle).Item(Campos(1)) <> "SEGURO N/A" Then
                                INGRESAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                                VISUALIZAR_ABM()
                                REFRESCA_FILA_ACTUAL()
                                BORRAR_BLOQUEO(NombreTablaGrillaPanelNUEVA, NroRegistro)
                            Else
                                DevExpress.XtraEditors.XtraMessageBox.Show("El registro N/A se encuentra reservado por el sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                    End Select
                End If
        End Select
    End Sub
End Class
