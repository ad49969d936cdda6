' Opens the modal editing form that matches the table name held in the shared
' USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel, then disposes that form's My.Forms default
' instance so the next access builds a fresh form. For some tables it first copies values from the
' focused GridView1 row into shared variables before showing the dialog. For articles, the form is
' chosen from the radio groups of the FiltroGrillaArticulos default form rather than from the
' grid. A name with no matching case opens nothing.
Imports LanraTro.ModCrystal

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub VISUALIZAR_ABM()
        ' Matching is by exact string, including accents, so a table name spelled differently
        ' falls through and no form opens.
        Select Case USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel
            Case "Depósitos"
                My.Forms.AbmDepositos.ShowDialog()
                My.Forms.AbmDepositos.Dispose()
            Case "Sucursales"
                My.Forms.AbmSucursales.ShowDialog()
                My.Forms.AbmSucursales.Dispose()
            Case "Localidades"
                My.Forms.AbmLocalidades.ShowDialog()
                My.Forms.AbmLocalidades.Dispose()
            Case "Movimientos"
                My.Forms.ComprobantesStock.ShowDialog()
                My.Forms.ComprobantesStock.Dispose()
            Case "Tarjetas de Crédito"
                My.Forms.AbmTarjetasCredito.ShowDialog()
                My.Forms.AbmTarjetasCredito.Dispose()
            Case "Monedas"
            Case "Contactos"
                My.Forms.AbmContactos.ShowDialog()
                My.Forms.AbmContactos.Dispose()
            Case "Usuarios"
                My.Forms.AbmUsuarios.ShowDialog()
                My.Forms.AbmUsuarios.Dispose()
            Case "Operarios"
                My.Forms.AbmOperarios.ShowDialog()
                My.Forms.AbmOperarios.Dispose()
            Case "Bancos"
                My.Forms.AbmBancos.ShowDialog()
                My.Forms.AbmBancos.Dispose()
            Case "Entidades"
                ' A negative FocusedRowHandle means no data row has focus, so EsProveedor is left
                ' with whatever value it already held.
                If GridView1.FocusedRowHandle >= 0 Then
                    ' Only the exact text "Proveedor" sets EsProveedor to True; any other
                    ' TIPO_ENTIDAD value sets it to False.
                    If GridView1.GetDataRow(GridView1.FocusedRowHandle)("TIPO_ENTIDAD") = "Proveedor" Then
                        USR_VariablesGlobalesProyecto.EsProveedor = True
                    Else
                        USR_VariablesGlobalesProyecto.EsProveedor = False
                    End If
                End If
                My.Forms.AbmEntidades.ShowDialog()
                My.Forms.AbmEntidades.Dispose()
            Case "Vehículos Estructura"
                My.Forms.AbmVehiculosEstructura.ShowDialog()
                My.Forms.AbmVehiculosEstructura.Dispose()
            Case "Vehículos"
                My.Forms.AbmVehiculos.ShowDialog()
                My.Forms.AbmVehiculos.Dispose()
            Case "Presupuestos"
                My.Forms.Presupuestos.ShowDialog()
                My.Forms.Presupuestos.Dispose()
                ' After the first dialog closes, any IdPreDuplicado other than "-1" reopens
                ' Presupuestos on that record. For example, IdPreDuplicado "57" sets
                ' IdRegistroActual to "57" and clears ModoAddSimple and EsProveedor first.
                If USR_VariablesGlobalesProyecto.IdPreDuplicado <> "-1" Then
                    USR_VariablesGlobalesProyecto.ModoAddSimple = False
                    USR_VariablesGlobalesProyecto.EsProveedor = False
                    USR_VariablesGlobalesProyecto.IdRegistroActual = USR_VariablesGlobalesProyecto.IdPreDuplicado
                    ' The previous instance was disposed, so this call shows a new Presupuestos
                    ' form.
                    My.Forms.Presupuestos.ShowDialog()
                    My.Forms.Presupuestos.Dispose()
                End If
            Case "Ot"
                My.Forms.OrdenTrabajo.ShowDialog()
                My.Forms.OrdenTrabajo.Dispose()
            Case "Paquetes"
                My.Forms.AbmPaquetes.ShowDialog()
                My.Forms.AbmPaquetes.Dispose()
            Case "Repuestos Pendientes"
                ' "Ot", "Repuestos Pendientes" and "Vencimientos OT" all open the same
                ' OrdenTrabajo form.
                My.Forms.OrdenTrabajo.ShowDialog()
                My.Forms.OrdenTrabajo.Dispose()
            Case "Vencimientos OT"
                My.Forms.OrdenTrabajo.ShowDialog()
                My.Forms.OrdenTrabajo.Dispose()
            Case "Articulos"
                ' TIPO_ITEM index 0 to 5 selects the article form. Any other index, such as -1
                ' when nothing is selected, opens no form.
                Select Case My.Forms.FiltroGrillaArticulos.RadioGroupTIPO_ITEM.SelectedIndex
                    Case 0 : My.Forms.AbmArticulos.ShowDialog() : My.Forms.AbmArticulos.Dispose()
                    Case 1 : My.Forms.AbmItemsManoDeObra.ShowDialog() : My.Forms.AbmItemsManoDeObra.Dispose()
                    Case 2
                        ' For index 2, the INVENTARIO choice decides between the inventory and
                        ' non-inventory forms. Index 2 there defers to the focused row.
                        Select Case My.Forms.FiltroGrillaArticulos.RadioGroup_INVENTARIO.SelectedIndex
                            Case 0 : My.Forms.AbmItemsInventario.ShowDialog() : My.Forms.AbmItemsInventario.Dispose()
                            Case 1 : My.Forms.AbmItemsNoInventario.ShowDialog() : My.Forms.AbmItemsNoInventario.Dispose()
                            Case 2
                                ' KARDEX_B is compared as text against both "True" and "Verdadero"
                                ' to cover either form of the boolean string. Because of AndAlso,
                                ' the row is read only when a valid row is focused. With no
                                ' focused row, the non-inventory form opens.
                                If GridView1.FocusedRowHandle >= 0 AndAlso (GridView1.GetDataRow(GridView1.FocusedRowHandle)("KARDEX_B").ToString = "True" Or GridView1.GetDataRow(GridView1.FocusedRowHandle)("KARDEX_B").ToString = "Verdadero") Then
                                    My.Forms.AbmItemsInventario.ShowDialog() : My.Forms.AbmItemsInventario.Dispose()
                                Else
                                    My.Forms.AbmItemsNoInventario.ShowDialog() : My.Forms.AbmItemsNoInventario.Dispose()
                                End If
                        End Select
                    Case 3 : My.Forms.AbmItemsMecanica.ShowDialog() : My.Forms.AbmItemsMecanica.Dispose()
                    Case 4 : My.Forms.AbmItemsServicios.ShowDialog() : My.Forms.AbmItemsServicios.Dispose()
                    Case 5 : My.Forms.AbmItemsOtrosCoceptos.ShowDialog() : My.Forms.AbmItemsOtrosCoceptos.Dispose()
                End Select
            Case "Seguimientos"
                'Desde el seguimiento unico
                If GridView1.FocusedRowHandle >= 0 Then
                    ' The ID_REF of the focused row is passed to the tracking form through the
                    ' shared KRN_Seguimientos.msRefSeg. With no focused row, the previous value
                    ' stays.
                    KRN_Seguimientos.msRefSeg = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID_REF").ToString
                    'Activo o Suspendido? .. o sin estado
                    Select Case GridView1.GetDataRow(GridView1.FocusedRowHandle)("SUSPENDIDO_B").ToString
                        ' Only "True" or "Verdadero" in SUSPENDIDO_B mark the item as suspended.
                        ' Any other text, including an empty value, clears the flag.
                        Case "True", "Verdadero" : KRN_Seguimientos.mbFpSuspendido = True
                        Case Else : KRN_Seguimientos.mbFpSuspendido = False
                    End Select
                End If
                My.Forms.GestorSeguimientos.ShowDialog()
                My.Forms.GestorSeguimientos.Dispose()
            Case "Recibos"
                My.Forms.Recibos.ShowDialog()
                My.Forms.Recibos.Dispose()
            Case "OP"
                My.Forms.OrdenDePago.ShowDialog()
                My.Forms.OrdenDePago.Dispose()
            Case "PROFORMAS"
                My.Forms.Proformas.ShowDialog()
                My.Forms.Proformas.Dispose()
            Case "Inspecciones"
                'Desde Inspecciones
                If GridView1.FocusedRowHandle >= 0 Then
                    ' Inspections reuse the same msRefSeg variable but fill it from ID_INS instead
                    ' of ID_REF.
                    KRN_Seguimientos.msRefSeg = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID_INS").ToString
                End If
                My.Forms.Inspecciones.ShowDialog()
                My.Forms.Inspecciones.Dispose()
            Case "EP"
                My.Forms.EstadosPre.ShowDialog()
                My.Forms.EstadosPre.Dispose()
        End Select
    End Sub

End Class
