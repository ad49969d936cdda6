Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Runs when the body-parts window closes. Each line of the open package grid (AbmPaquetes) or,
    ''' failing that, the quote grid (Presupuestos) is checked, and a line whose part is unticked on
    ''' the matching tab is removed. The method then sets both closing flags and closes the form.
    ''' Lines whose code fits none of the listed suffixes are left alone.
    ''' </summary>
    Private Sub CERRAR()

        'Variable
        Dim Codigo As String
        ' Holds Len(Codigo). Mid needs it to take everything after the first character.
        Dim largo As Integer
        ' The last row index the loop visits. It is fixed once before the loop starts, so removing
        ' rows inside the loop does not lower it.
        Dim UltimaFila As Integer

        'Variable Prar borrar del Grid de Items
        Dim renglon As Integer

        'Varible que me va a servir en el borrado de las medidas en el grid de Items
        Dim Primera_Letra, Nombre_Esquema As String


        ' When AbmPaquetes is open its grid is used, even if Presupuestos is also open. The loop
        ' repeats this same test for every row it reads.
        If EstaAbierto(AbmPaquetes) Then
            ' RowCount minus 2 is the highest index visited. With RowCount 5 the bound is 3, so
            ' rows 0 to 3 are checked and row 4 never is. With RowCount 1 the bound is -1 and the
            ' loop does not run.
            UltimaFila = AbmPaquetes.GridViewITEMS.RowCount - 2
        Else
            ' Same bound rule as for packages, applied to the quote grid's RowCount.
            UltimaFila = Presupuestos.GridViewITEMS.RowCount - 2
        End If


        ' Visible row index, starting at the top of the grid.
        Dim k As Integer = 0

        ' The bound is inclusive, so with UltimaFila 3 the rows 0, 1, 2 and 3 are visited.
        While k <= UltimaFila

            'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
            If EstaAbierto(AbmPaquetes) Then
                ' The row handle that is passed on for removal. It is always equal to k at the
                ' time of the call.
                renglon = k
                ' Maps the row's ID_ARTICULO to the CODIGO of that article. If the cell holds
                ' DBNull, CStr throws InvalidCastException before the lookup is made.
                Codigo = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", CStr(AbmPaquetes.GridViewITEMS.GetRowCellValue(k, "ID_ARTICULO")), False)
            Else
                ' Same row handle as k, this time for the quote grid.
                renglon = k
                ' Same lookup as for packages, reading ID_ARTICULO from the quote grid row k.
                Codigo = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", CStr(Presupuestos.GridViewITEMS.GetRowCellValue(k, "ID_ARTICULO")), False)
            End If
            '---------------------------------

            largo = Len(Codigo)

            ' The first character chooses the tab. "C" means tab 0 and the C-prefixed checkboxes.
            ' Any other character, not only "R", means tab 1 and the R-prefixed checkboxes.
            Primera_Letra = Mid(Codigo, 1, 1)
            ' Everything after the first character. For "C-XCAPO", largo is 7, Primera_Letra is
            ' "C" and Nombre_Esquema is "-XCAPO". An empty Codigo gives a length of -1 here, and
            ' Mid raises ArgumentException.
            Nombre_Esquema = Mid(Codigo, 2, largo - 1)

            'Nra 1
            If Nombre_Esquema = "-XRFAD" Then
                ' The checkbox name is the tab letter followed by the suffix after "-X". So
                ' "C-XRFAD" is checked against CRFAD and "R-XRFAD" against RRFAD. The test is
                ' exact equality, not a prefix match, which is why "-XFAD" below never catches
                ' "-XRFAD" lines and the order of the branches does not change the result.
                If Primera_Letra = "C" Then
                    ' Tab 0 is selected before its tick is read. Because every matched row sets
                    ' the tab, the tab still showing at the end is the one of the last matched
                    ' row.
                    SOLAPAS.SelectedTabPageIndex = 0
                    ' An unticked marker removes the line and a ticked one keeps it. No other
                    ' state of the line is looked at.
                    If CRFAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If

                Else
                    ' Any first letter other than "C" lands on tab 1.
                    SOLAPAS.SelectedTabPageIndex = 1
                    ' The same removal rule applies on tab 1, using the R-prefixed checkbox.
                    If RRFAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If

                End If
                'Nro 2
            ElseIf Nombre_Esquema = "-XRFAI" Then
                ' The -XRFAI code pairs with CRFAI on tab 0 and RRFAI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CRFAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RRFAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 3
            ElseIf Nombre_Esquema = "-XREJI" Then
                ' The -XREJI code pairs with CREJI on tab 0 and RREJI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CREJI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RREJI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 4
            ElseIf Nombre_Esquema = "-XREJS" Then
                ' The -XREJS code pairs with CREJS on tab 0 and RREJS on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CREJS.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RREJS.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 5
            ElseIf Nombre_Esquema = "-XFRENTE" Then
                ' The -XFRENTE code pairs with CFRENTE on tab 0 and RFRENTE on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CFRENTE.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RFRENTE.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 6
            ElseIf Nombre_Esquema = "-XFAD" Then
                ' The -XFAD code pairs with CFAD and RFAD. Exact equality keeps it apart from
                ' -XRFAD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CFAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RFAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 7
            ElseIf Nombre_Esquema = "-XFAI" Then
                ' The -XFAI code pairs with CFAI and RFAI. Exact equality keeps it apart from
                ' -XRFAI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CFAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RFAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 8
            ElseIf Nombre_Esquema = "-XPAD" Then
                ' The -XPAD code pairs with CPAD on tab 0 and RPAD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 9
            ElseIf Nombre_Esquema = "-XOD" Then
                ' The -XOD code pairs with COD on tab 0 and ROD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If COD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If ROD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 10
            ElseIf Nombre_Esquema = "-XOI" Then
                ' The -XOI code pairs with COI on tab 0 and ROI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If COI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If ROI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 11
            ElseIf Nombre_Esquema = "-XGFDD" Then
                ' The -XGFDD code pairs with CGFDD on tab 0 and RGFDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGFDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGFDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 12
            ElseIf Nombre_Esquema = "-XGFDI" Then
                ' The -XGFDI code pairs with CGFDI on tab 0 and RGFDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGFDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGFDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 13
            ElseIf Nombre_Esquema = "-XGDD" Then
                ' The -XGDD code pairs with CGDD and RGDD. Exact equality keeps it apart from
                ' -XGFDD and -XMGDD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 14
            ElseIf Nombre_Esquema = "-XGDI" Then
                ' The -XGDI code pairs with CGDI and RGDI. Exact equality keeps it apart from
                ' -XGFDI and -XMGDI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 15
            ElseIf Nombre_Esquema = "-XMGDD" Then
                ' The -XMGDD code pairs with CMGDD on tab 0 and RMGDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMGDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMGDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 16
            ElseIf Nombre_Esquema = "-XMGDI" Then
                ' The -XMGDI code pairs with CMGDI on tab 0 and RMGDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMGDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMGDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 17
            ElseIf Nombre_Esquema = "-XGLD" Then
                ' The -XGLD code pairs with CGLD on tab 0 and RGLD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGLD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGLD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 18
            ElseIf Nombre_Esquema = "-XGLI" Then
                ' The -XGLI code pairs with CGLI on tab 0 and RGLI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGLI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGLI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 19
            ElseIf Nombre_Esquema = "-XCAPO" Then
                ' The -XCAPO code pairs with CCAPO and RCAPO. On tab 0 the tab letter "C" and the
                ' code's own "C" give the doubled CC.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CCAPO.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RCAPO.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 20
            ElseIf Nombre_Esquema = "-XNEDD" Then
                ' The -XNEDD code pairs with CNEDD on tab 0 and RNEDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CNEDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RNEDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 21
            ElseIf Nombre_Esquema = "-XNEDI" Then
                ' The -XNEDI code pairs with CNEDI on tab 0 and RNEDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CNEDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RNEDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 22
            ElseIf Nombre_Esquema = "-XLLDD" Then
                ' The -XLLDD code pairs with CLLDD on tab 0 and RLLDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLLDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLLDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 23
            ElseIf Nombre_Esquema = "-XLLDI" Then
                ' The -XLLDI code pairs with CLLDI on tab 0 and RLLDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLLDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLLDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 24
            ElseIf Nombre_Esquema = "-XTRDD" Then
                ' The -XTRDD code pairs with CTRDD on tab 0 and RTRDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTRDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTRDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 25
            ElseIf Nombre_Esquema = "-XTRDI" Then
                ' The -XTRDI code pairs with CTRDI on tab 0 and RTRDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTRDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTRDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 26
            ElseIf Nombre_Esquema = "-XED" Then
                ' The -XED code pairs with CED and RED. Exact equality keeps it apart from -XCEDD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CED.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RED.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 27
            ElseIf Nombre_Esquema = "-XEI" Then
                ' The -XEI code pairs with CEI on tab 0 and REI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CEI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If REI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 28
            ElseIf Nombre_Esquema = "-XCEDD" Then
                ' The -XCEDD code pairs with CCEDD on tab 0 and RCEDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CCEDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RCEDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 29
            ElseIf Nombre_Esquema = "-XCEDI" Then
                ' The -XCEDI code pairs with CCEDI on tab 0 and RCEDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CCEDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RCEDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 30
            ElseIf Nombre_Esquema = "-XMPDD" Then
                ' The -XMPDD code pairs with CMPDD on tab 0 and RMPDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 31
            ElseIf Nombre_Esquema = "-XMPDI" Then
                ' The -XMPDI code pairs with CMPDI on tab 0 and RMPDI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 32
            ElseIf Nombre_Esquema = "-XPDD" Then
                ' The -XPDD code pairs with CPDD and RPDD. Exact equality keeps it apart from
                ' -XMPDD and -XVPDD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 33
            ElseIf Nombre_Esquema = "-XPDI" Then
                ' The -XPDI code pairs with CPDI and RPDI. Exact equality keeps it apart from
                ' -XMPDI and -XVPDI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 34
            ElseIf Nombre_Esquema = "-XPAR" Then
                ' The -XPAR code pairs with CPAR and RPAR. Exact equality keeps it apart from
                ' -XPAD and -XPAT.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPAR.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPAR.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 35
            ElseIf Nombre_Esquema = "-XTECH" Then
                ' The -XTECH code pairs with CTECH on tab 0 and RTECH on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTECH.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTECH.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 36
            ElseIf Nombre_Esquema = "-XZD" Then
                ' The -XZD code pairs with CZD on tab 0 and RZD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CZD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RZD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 37
            ElseIf Nombre_Esquema = "-XZI" Then
                ' The -XZI code pairs with CZI on tab 0 and RZI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CZI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RZI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 38
            ElseIf Nombre_Esquema = "-XLAD" Then
                ' The -XLAD code pairs with CLAD on tab 0 and RLAD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLAD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 39
            ElseIf Nombre_Esquema = "-XLAI" Then
                ' The -XLAI code pairs with CLAI on tab 0 and RLAI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLAI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 40
            ElseIf Nombre_Esquema = "-XMPTD" Then
                ' The -XMPTD code pairs with CMPTD on tab 0 and RMPTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 41
            ElseIf Nombre_Esquema = "-XMPTI" Then
                ' The -XMPTI code pairs with CMPTI on tab 0 and RMPTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 42
            ElseIf Nombre_Esquema = "-XPTD" Then
                ' The -XPTD code pairs with CPTD and RPTD. Exact equality keeps it apart from
                ' -XPT, -XMPTD and -XVPTD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 43
            ElseIf Nombre_Esquema = "-XPTI" Then
                ' The -XPTI code pairs with CPTI and RPTI. Exact equality keeps it apart from
                ' -XPT, -XMPTI and -XVPTI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 44
            ElseIf Nombre_Esquema = "-XVPTD" Then
                ' The -XVPTD code pairs with CVPTD on tab 0 and RVPTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CVPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RVPTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 45
            ElseIf Nombre_Esquema = "-XVPTI" Then
                ' The -XVPTI code pairs with CVPTI on tab 0 and RVPTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CVPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RVPTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 46
            ElseIf Nombre_Esquema = "-XLUN" Then
                ' The -XLUN code pairs with CLUN on tab 0 and RLUN on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLUN.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLUN.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 47
            ElseIf Nombre_Esquema = "-XTRTD" Then
                ' The -XTRTD code pairs with CTRTD on tab 0 and RTRTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTRTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTRTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 48
            ElseIf Nombre_Esquema = "-XTRTI" Then
                ' The -XTRTI code pairs with CTRTI on tab 0 and RTRTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTRTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTRTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 49
            ElseIf Nombre_Esquema = "-XLLTD" Then
                ' The -XLLTD code pairs with CLLTD on tab 0 and RLLTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLLTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLLTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 50
            ElseIf Nombre_Esquema = "-XLLTI" Then
                ' The -XLLTI code pairs with CLLTI on tab 0 and RLLTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CLLTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RLLTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 51
            ElseIf Nombre_Esquema = "-XNETD" Then
                ' The -XNETD code pairs with CNETD on tab 0 and RNETD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CNETD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RNETD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 52
            ElseIf Nombre_Esquema = "-XNETI" Then
                ' The -XNETI code pairs with CNETI on tab 0 and RNETI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CNETI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RNETI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 53
            ElseIf Nombre_Esquema = "-XGTD" Then
                ' The -XGTD code pairs with CGTD and RGTD. Exact equality keeps it apart from
                ' -XMGTD and -XGFTD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 54
            ElseIf Nombre_Esquema = "-XGTI" Then
                ' The -XGTI code pairs with CGTI and RGTI. Exact equality keeps it apart from
                ' -XMGTI and -XGFTI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 55
            ElseIf Nombre_Esquema = "-XMGTD" Then
                ' The -XMGTD code pairs with CMGTD on tab 0 and RMGTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMGTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMGTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 56
            ElseIf Nombre_Esquema = "-XMGTI" Then
                ' The -XMGTI code pairs with CMGTI on tab 0 and RMGTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CMGTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RMGTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 57
            ElseIf Nombre_Esquema = "-XGFTD" Then
                ' The -XGFTD code pairs with CGFTD on tab 0 and RGFTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGFTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGFTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 58
            ElseIf Nombre_Esquema = "-XGFTI" Then
                ' The -XGFTI code pairs with CGFTI on tab 0 and RGFTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CGFTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RGFTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 59
            ElseIf Nombre_Esquema = "-XPTTD" Then
                ' The -XPTTD code pairs with CPTTD on tab 0 and RPTTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPTTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPTTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 60
            ElseIf Nombre_Esquema = "-XPTTI" Then
                ' The -XPTTI code pairs with CPTTI on tab 0 and RPTTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPTTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPTTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 61
            ElseIf Nombre_Esquema = "-XFTD" Then
                ' The -XFTD code pairs with CFTD and RFTD. Exact equality keeps it apart from
                ' -XGFTD.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CFTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RFTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 62
            ElseIf Nombre_Esquema = "-XFTI" Then
                ' The -XFTI code pairs with CFTI and RFTI. Exact equality keeps it apart from
                ' -XGFTI.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CFTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RFTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 63
            ElseIf Nombre_Esquema = "-XTB" Then
                ' The -XTB code pairs with CTB on tab 0 and RTB on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CTB.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RTB.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 64
            ElseIf Nombre_Esquema = "-XPOTD" Then
                ' The -XPOTD code pairs with CPOTD on tab 0 and RPOTD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPOTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPOTD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 65
            ElseIf Nombre_Esquema = "-XPOTI" Then
                ' The -XPOTI code pairs with CPOTI on tab 0 and RPOTI on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPOTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPOTI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 66
            ElseIf Nombre_Esquema = "-XPT" Then
                ' The -XPT code pairs with CPT and RPT. It matches only the exact suffix "-XPT",
                ' so -XPTD, -XPTTD and -XCPT lines never reach this branch.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 67
            ElseIf Nombre_Esquema = "-XPC" Then
                ' The -XPC code pairs with CPC on tab 0 and RPC on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPC.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPC.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 68
            ElseIf Nombre_Esquema = "-XCPT" Then
                ' The -XCPT code pairs with CCPT on tab 0 and RCPT on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CCPT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RCPT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If

                End If
                'Nro 69
            ElseIf Nombre_Esquema = "-XPAT" Then
                ' The -XPAT code pairs with CPAT on tab 0 and RPAT on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CPAT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RPAT.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 70
            ElseIf Nombre_Esquema = "-XVPDI" Then
                ' The -XVPDI code pairs with CVPDI and RVPDI. It is tested before -XVPDD, but with
                ' exact matching that order has no effect.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CVPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RVPDI.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
                'Nro 71
            ElseIf Nombre_Esquema = "-XVPDD" Then
                ' The -XVPDD code pairs with CVPDD on tab 0 and RVPDD on tab 1.
                If Primera_Letra = "C" Then
                    SOLAPAS.SelectedTabPageIndex = 0
                    If CVPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                Else
                    SOLAPAS.SelectedTabPageIndex = 1
                    If RVPDD.Checked = False Then
                        'VERIFICO SI UN ITEM ELIMINADO DE PAQUETES
                        ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(renglon)
                        '-------------------------------------------------------
                    End If
                End If
            End If

            ' Rows whose code matches none of the suffixes reach this point unchanged. The index
            ' moves on by one whether or not the row was removed.
            k = k + 1

        End While

        ' This flag is set before Close, so any closing handler that reads it already sees True.
        mbCerrar = True

        ' Set together with mbCerrar before Close, for the same reason.
        m_cancelar = True
        ' The form closes only after every row up to UltimaFila has been processed.
        Me.Close()

    End Sub
End Class
