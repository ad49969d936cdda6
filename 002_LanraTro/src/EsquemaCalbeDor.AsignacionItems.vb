Imports LanraTro.USR_FuncionesGenerales
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports KRN_FuncionesGenerales
Imports DevExpress.XtraGrid.Views.Grid
Imports LanraTro.SIS_FuncionesGenerales


Partial Public Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub AGREGA_NUEVO_ITEM_A_TABLA(sender As Object, Indice As Integer)
        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        Try

            Dim Cnxx As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cmx As New SqlCommand
            Dim rdx As SqlDataReader
            Dim Item As String

            If Not USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion = "..." Then

            Else
                Exit Sub

            End If

            Item = "insert into [ARTICULOS] ("
            Item = Item & Campos(1) & ","
            Item = Item & Campos(2) & ","
            Item = Item & Campos(3) & ","
            Item = Item & Campos(4) & ","
            Item = Item & Campos(5) & ","
            Item = Item & Campos(6) & ","
            Item = Item & Campos(7) & ","
            Item = Item & Campos(8) & ","
            Item = Item & Campos(9) & ","
            Item = Item & Campos(10) & ","
            Item = Item & Campos(11) & ","
            Item = Item & Campos(12) & ","
            Item = Item & Campos(13) & ","
            Item = Item & Campos(14) & ","
            Item = Item & Campos(15) & ","
            Item = Item & Campos(16) & ","
            Item = Item & Campos(17) & ","
            Item = Item & Campos(18) & ","
            Item = Item & Campos(19) & ","
            Item = Item & Campos(20) & ","
            Item = Item & Campos(21) & ","
            Item = Item & Campos(22) & ","
            Item = Item & Campos(23) & ","
            Item = Item & Campos(24) & ","
            Item = Item & Campos(25) & ","
            Item = Item & Campos(26) & ","
            Item = Item & Campos(27) & ","
            Item = Item & Campos(28) & ","
            Item = Item & Campos(29) & ","
            Item = Item & Campos(30) & ","
            Item = Item & Campos(31) & ","
            Item = Item & Campos(32) & ","
            Item = Item & Campos(33) & ","
            Item = Item & Campos(34) & ","
            Item = Item & Campos(35) & ","
            Item = Item & Campos(36) & ","
            Item = Item & Campos(37) & ","
            Item = Item & Campos(38)
            Item = Item & ") values ("

            Item = Item & "'" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "',"
            Item = Item & "'" & Nexo & "-X" & Indice & "',"
            Item = Item & "'" & Nexo & "-" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',"
            Item = Item & "'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',"
            Item = Item & DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", USR_VariablesGlobalesProyecto.mItemEsquema.Rubro, True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","
            Item = Item & "'',"
            Item = Item & "'',"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "'01/01/1900',"
            Item = Item & "'01/01/1900',"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "'',"
            If Nexo = "C" Then
                Item = Item & DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True) & ","
            Else
                Item = Item & DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "REPARAR", True) & ","
            End If
            Item = Item & "0,"
            Item = Item & "'01/01/1900',"
            Item = Item & "'',"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "'',"
            Item = Item & "0,"
            Item = Item & DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & "0,"
            Item = Item & DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True) & ","
            Item = Item & DEVOLUCION_PRIMARIA("CCC", "CCC", "ID_CCC", "N/A", True)
            Item = Item & ")"
            Cnxx.Open()
            Try
                cmx = New SqlCommand(Item, Cnxx)
                rdx = cmx.ExecuteReader
            Finally
                Cnxx.Close()
            End Try
            FG = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
            If Debugger.IsAttached Then Debugger.Break()
        End Try


    End Sub

    Private Sub ELIMINAR_ITEM_PRESUPUESTO(IdArticulo As String)

        If EstaAbierto(AbmPaquetes) Then
            EJECUTAR_SQL("Delete from [PAQ ITEMS] where ID_PAQ=" & USR_VariablesGlobalesProyecto.IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        Else
            EJECUTAR_SQL("Delete from [PRE ITEMS] WHERE ID_PRE=" & USR_VariablesGlobalesProyecto.IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        End If
        System.Threading.Thread.Sleep(100)

    End Sub
    Private Sub ENVIA_ITEM_A_PRESUPUESTO(sender As Object, Indice As Integer)

        'Buscamos si existe el item codigo X en la tabla articulos

        If CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & Nexo & "-X" & sender.tag & "'") <= 0 Then
            AGREGA_NUEVO_ITEM_A_TABLA(sender, Indice)
            System.Threading.Thread.Sleep(100)
        End If

        IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & sender.tag, True)
        If IdArticuloSeleccionado = "..." Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No existe el código de articulo " & sender.tag & " .", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not EXISTE_ITEM_PRESUPUESTO() Then
            Dim Instrucc As String

            Try

                If EstaAbierto(AbmPaquetes) Then

                    Instrucc = "insert into [PAQ ITEMS] (ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & USR_VariablesGlobalesProyecto.IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',0,1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", Accion, True) & ")"

                    If Not EJECUTAR_SQL(Instrucc) Then

                        If Debugger.IsAttached Then Debugger.Break()
                        Exit Sub

                    End If

                Else

                    Instrucc = "insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & USR_VariablesGlobalesProyecto.IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(Mid(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion, 3, Len(USR_VariablesGlobalesProyecto.mItemEsquema.Descripcion)), "'", "''") & "',0,1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", Accion, True) & ")"

                    If Not EJECUTAR_SQL(Instrucc) Then

                        If Debugger.IsAttached Then Debugger.Break()

                    End If

                End If


            Catch ex As Exception

                Throw New Exception("system row: " & ex.ToString)

            End Try

        End If

    End Sub
    Private Sub ASIGNAR_ITEMS()

        Dim MONO_OBRA_INCLUIDA As Boolean

        If Not PARAMETRO_SISTEMA("PRE_MOCR") = "S" Then

            If XtraMessageBox.Show("En los casos de items C- (Cambio) desea pasar la Mano de Obra incluída como otro item adicional ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                MONO_OBRA_INCLUIDA = False
            Else
                MONO_OBRA_INCLUIDA = True
            End If

        Else
            MONO_OBRA_INCLUIDA = True
        End If

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim SE As CheckEdit
                    SE = Items
                    Select Case SE.Properties.ImageIndexChecked
                        Case "5" 'SOLO CAMBIAR
                            Daño = "N/A"
                            USR_SQL.DEVOLUCION_ITEM_ESQUEMA(USR_SQL.DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", SE.Tag, True))
                            Nexo = "C"
                            Accion = "REPUESTO"
                            ENVIA_ITEM_A_PRESUPUESTO(SE, SE.Tag)
                            If MONO_OBRA_INCLUIDA = False Then
                                Nexo = "R"
                                Accion = "CAMBIAR Y PINTAR"
                                ENVIA_ITEM_A_PRESUPUESTO(SE, SE.Tag)
                            End If

                        Case "4" 'SOLO REPARAR
                            Nexo = "C"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & SE.Tag, True)

                            If Not IdArticuloSeleccionado = "..." Then
                                If EXISTE_ITEM_PRESUPUESTO() Then
                                    ELIMINAR_ITEM_PRESUPUESTO(IdArticuloSeleccionado)
                                End If
                            End If

                            USR_SQL.DEVOLUCION_ITEM_ESQUEMA(USR_SQL.DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", SE.Tag, True))
                            Nexo = "R"
                            Accion = "REPARAR Y PINTAR"
                            Daño = "N/A"
                            ENVIA_ITEM_A_PRESUPUESTO(SE, SE.Tag)

                        Case "6" 'TERMINADO
                            If Debugger.IsAttached Then Debugger.Break()

                        Case "1", "3" 'OK - X
                            Daño = "N/A"
                            Nexo = "C"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & SE.Tag, True)
                            If Not IdArticuloSeleccionado = "..." Then
                                If EXISTE_ITEM_PRESUPUESTO() Then
                                    ELIMINAR_ITEM_PRESUPUESTO(IdArticuloSeleccionado)
                                End If
                            End If
                            Nexo = "R"
                            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Nexo & "-X" & SE.Tag, True)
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

    Private Sub SELECCION_ITEM(Tag As String, Marcar As Boolean)

        Dim NombreSolapaUltimoITEM As String = ""

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim SE As CheckEdit
                    SE = Items

                    If SE.Tag = Tag And Not NombreSolapaUltimoITEM = SOLAPA.Name Then

                        SE.Checked = Marcar

                        Select Case USR_VariablesGlobalesProyecto.SeleccionItemEsquema

                            Case "C"

                                If Not NombreSolapaUltimoITEM = SOLAPA.Name Then
                                    SE.Properties.ImageIndexChecked = 5
                                    SE.BackColor = Color.Cyan
                                End If

                            Case "R"
                                SE.Properties.ImageIndexChecked = 4
                                SE.BackColor = Color.Cyan

                            Case "T"
                                SE.Properties.ImageIndexChecked = 6
                                SE.BackColor = Color.Cyan

                            Case "X"
                                SE.Properties.ImageIndexChecked = 3
                                SE.BackColor = Color.Transparent

                        End Select

                        'marcamos el ultima solapa que trabajamos

                        NombreSolapaUltimoITEM = SOLAPA.Name

                    End If

                End If
            Next

        Next


    End Sub

    Sub CARGAR_ITEMS_DEL_PRESUPUESTO()

        Dim IDARTICULO As String
        Dim Accion As String
        Dim Nexo As String
        Dim Largo As Integer

        If EstaAbierto(AbmPaquetes) Then
            Largo = AbmPaquetes.GridViewITEMS.RowCount - 2
        Else
            Largo = Presupuestos.GridViewITEMS.RowCount - 2
        End If

        For I = 0 To Largo

            If EstaAbierto(AbmPaquetes) Then
                IDARTICULO = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", AbmPaquetes.GridViewITEMS.GetRowCellValue(I, "ID_ARTICULO"), False)
            Else
                IDARTICULO = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", Presupuestos.GridViewITEMS.GetRowCellValue(I, "ID_ARTICULO"), False)
            End If

            Nexo = Mid(IDARTICULO, 1, 1)

            Accion = Mid(IDARTICULO, 4, Len(IDARTICULO) - 3)

            For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages
                For Each Items In SOLAPA.Controls
                    If TypeOf (Items) Is CheckEdit Then
                        Dim SE As CheckEdit
                        SE = Items
                        If Accion = SE.Tag Then
                            Select Case SE.Properties.ImageIndexChecked
                                Case 1 'OK
                                    Select Case Nexo
                                        Case "C"
                                            SE.Checked = True
                                            SETEAR_ITEM(SE.Tag, 5)
                                            SE.BackColor = Color.Cyan
                                        Case "R"
                                            SE.Checked = True
                                            SETEAR_ITEM(SE.Tag, 4)
                                            SE.BackColor = Color.Cyan
                                    End Select
                                Case 4 'S/REPARAR
                                    Select Case Nexo
                                        Case "R"
                                            SE.Checked = True
                                            SETEAR_ITEM(SE.Tag, 4)
                                            SE.BackColor = Color.Cyan
                                        Case "C"
                                            SE.Checked = True
                                            SETEAR_ITEM(SE.Tag, 5)
                                            SE.BackColor = Color.Cyan
                                    End Select
                                Case 5 'REMP/CAMBIAR
                                    SE.Checked = True
                                    SETEAR_ITEM(SE.Tag, 5)
                                    SE.BackColor = Color.Cyan
                            End Select
                        End If
                    End If
                Next

            Next

        Next

    End Sub

    Private Sub myClickHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim mElement As CheckEdit = CType(sender, CheckEdit)

        lblDescripcionParte.Text = DEVOLUCION_PRIMARIA("CARGA RAPIDA", "CODIGO", "ITEM", mElement.Tag, True)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            SelectorItemEsquema.ShowDialog()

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

            SelectorItemEsquema.Dispose()

            SETEAR_ITEM(mElement.Tag, mElement.Properties.ImageIndexChecked)

        End If

    End Sub

    Private Sub SETEAR_ITEM(ByVal Tag As String, ByVal Icono As Integer)

        'recorremos la tabla donde se almacenan la solapas 
        'y buscamos los controles CheckEdit (casilleros) que marco el usuario 

        For Each SOLAPA As DevExpress.XtraTab.XtraTabPage In SOLAPAS_ESQUEMA.TabPages

            For Each Items In SOLAPA.Controls

                If TypeOf (Items) Is CheckEdit Then

                    Dim SE As CheckEdit
                    SE = Items

                    If SE.Tag = Tag Then

                        SE.Properties.ImageIndexChecked = Icono

                    End If

                End If

            Next

        Next

    End Sub

End Class
