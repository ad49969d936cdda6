' Hosts one child form at a time inside pnlMain and swaps it by name. MOSTRAR_FORM first closes
' whatever FormularioActual names through CERRAR_FORM, then embeds the requested form and records
' its name. The two methods share FormularioActual: CERRAR_FORM resets it to "?" while closing,
' and MOSTRAR_FORM then overwrites it with the new name. The name lists in the two Select blocks
' decide which form a name belongs to, so a name added to one list also needs adding to the other.
Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Nombre is either the name of a dedicated panel or a table name that picks one of the two
    ''' shared forms, GrillaPanel or TablasSimples.
    ''' </summary>
    Public Sub MOSTRAR_FORM(ByVal Nombre As String)

        ' Asking for the form already shown does nothing, so it is not closed and reopened.
        If Nombre = FormularioActual Then Exit Sub
        ' On the first call FormularioActual may still be Nothing, and CERRAR_FORM returns at
        ' once; a current value of "?" matches no case there, so nothing is closed.
        CERRAR_FORM(FormularioActual)

        Select Case Nombre
            Case "PanelReportes"
                ' The dedicated panel branches clear NombreTablaGrillaPanel, but the GrillaPanel
                ' and TablasSimples branches leave it as it is.
                NombreTablaGrillaPanel = ""
                With PanelReportes
                    ' A Form must have TopLevel set to False before it can be given a control as
                    ' Parent, so this assignment has to come before .Parent.
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    ' Docking with Fill makes the embedded form take the whole of pnlMain and
                    ' resize with it.
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelStock"
                NombreTablaGrillaPanel = ""
                With PanelStock
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelVentas"
                NombreTablaGrillaPanel = ""
                With PanelVentas
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelCompras"
                NombreTablaGrillaPanel = ""
                With PanelCompras
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelTurnos"
                NombreTablaGrillaPanel = ""
                With PanelTurnos
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelCentral"
                NombreTablaGrillaPanel = ""
                With PanelCentral
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelEstadisticas"
                NombreTablaGrillaPanel = ""
                With PanelEstadisticas
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            Case "PanelOT"
                NombreTablaGrillaPanel = ""
                With PanelOT
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            ' Every name in this list opens the same GrillaPanel form; the name stays in
            ' FormularioActual so CERRAR_FORM can later send it to the grid branch.
            Case "Usuarios", "Localidades", "Tarjetas de Crédito", "Monedas", _
            "Contactos", "Vehículos", "Presupuestos", "PROFORMAS", "Inspecciones", "Seguimientos", "Sucursales", "Ot", "Paquetes", "Movimientos", "Repuestos Pendientes", "Vencimientos OT", _
            "Vehículos Estructura", "Proveedores", "Entidades", "Clientes", "Depósitos", "Bancos", "Recibos", "OP", "EP", "Operarios", "Articulos", "Alquileres"

                With GrillaPanel
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

            ' Every name here shares the single TablasSimples form.
            Case "Categorías Usuarios", "Perfiles Usuarios", "Categorías de Contacto", "Provincias", "Paises", _
            "Empresas", "Tasas de Iva", "Chapistas", "Pintores", "Tipos de Documento", _
            "Tipo de Retenciones", "Categorías Empleado", "Categorías Proveedores", _
            "Tipo Cuentas Bancarias", "Titulares", "Peritos", "Especialidades", "Unidades de Tiempo", "Acciones", _
            "CCC", "Agencias", "Causas OR", "Viajantes", "Estados Ordenes de Trabajo", "Conceptos Bancos", _
            "Cuentas de Caja", "Estados Equipos", "Tipo de Cuentas Bancarias", "Marcas Vehículos", "Modelos Vehículos", "Versiones Vehículos", "Colores Vehículos", "Rubros", "Marcas", "Modelos", "Transportes", "Unidades de Medida"

                With TablasSimples
                    .TopLevel = False
                    .Dock = DockStyle.Fill
                    .Parent = pnlMain
                    .Show()
                End With

        End Select
        ' This runs even when no case matched, so an unknown name still becomes the current form,
        ' and CERRAR_FORM will find no case for it later.
        FormularioActual = Nombre
    End Sub

    ''' <summary>
    ''' Closes and disposes the form for Nombre, using the same name groups as MOSTRAR_FORM. Names
    ''' with no case only get the SETEAR_PATH_REGISTRO call.
    ''' </summary>
    Private Sub CERRAR_FORM(ByVal Nombre As String)
        ' This guards the first switch, when no form has been shown yet.
        If Nombre Is Nothing Then Exit Sub
        ' This call runs for every name before any branch, so it happens ahead of the grid branch
        ' that reads PathRegistro.
        Call SETEAR_PATH_REGISTRO(Nombre)


        ' Select Case takes the first matching Case. "Vehículos Estructura" is in both the grid
        ' list and the simple-table list, so it always closes through the grid branch.
        Select Case Nombre
            Case "PanelReportes"
                With PanelReportes
                    ' FormularioActual is reset before Close and Dispose. Code that runs during
                    ' closing therefore sees "?", not the name of the form being torn down.
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelStock"
                With PanelStock
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelVentas"
                With PanelVentas
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelCompras"
                With PanelCompras
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelTurnos"
                With PanelTurnos
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelCentral"
                With PanelCentral
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelEstadisticas"
                With PanelEstadisticas
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            Case "PanelOT"
                With PanelOT
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            ' This list also contains "Organizaciones", which MOSTRAR_FORM never shows; only the
            ' grid form saves its layout on close.
            Case "Usuarios", "Organizaciones", "Localidades", "Sucursales", _
            "Tarjetas de Crédito", "Monedas", "Seguimientos", _
            "Contactos", "Vehículos", "Presupuestos", "PROFORMAS", "Inspecciones", "Ot", "Paquetes", "Movimientos", "Repuestos Pendientes", _
            "Vencimientos OT", "Vehículos Estructura", _
            "Proveedores", "Clientes", "Depósitos", "Entidades", _
            "Bancos", "Recibos", "OP", "EP", "Operarios", "Articulos", "Alquileres"

                With GrillaPanel
                    ' The grid layout is saved before the form is closed and disposed.
                    .GridView1.SaveLayoutToRegistry(PathRegistro)
                    ' This blocks the calling thread for 250 milliseconds after the layout save
                    ' and before the form is closed.
                    System.Threading.Thread.Sleep(250)
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

            ' The simple-table forms are closed without saving any layout.
            Case "Categorías Usuarios", "Perfiles Usuarios", "Provincias", "Paises", _
            "Empresas", "Tasas de Iva", "Chapistas", "Pintores", "Categorías de Contacto", _
             "Tipos de Documento", "Tipo de Retenciones", "Tipo Cuentas Bancarias", "Titulares", _
             "Vehículos Estructura", "Viajantes", "Peritos", "Especialidades", "Unidades de Tiempo", "Acciones", _
            "CCC", "Agencias", "Causas OR", "Estados Equipos", "Estados Ordenes de Trabajo", _
            "Categorías Proveedores", "Categorías Empleado", "Marcas Vehículos", "Modelos Vehículos", "Versiones Vehículos", "Colores Vehículos", "Conceptos Bancos", "Tipo de Cuentas Bancarias", "Cuentas de Caja", "Rubros", "Marcas", "Modelos", "Transportes", "Unidades de Medida"

                ' GrillaPanel and TablasSimples are single shared instances, so this disposes the
                ' form behind every name in the group, not just the one for Nombre.
                With TablasSimples
                    FormularioActual = "?"
                    .Close()
                    .Dispose()
                End With

        End Select
    End Sub
#Region "Sub Procedimientos"
#End Region
End Class
