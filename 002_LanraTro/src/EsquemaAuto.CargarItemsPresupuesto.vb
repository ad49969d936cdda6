' Marks controls on this form from the item rows of a grid that belongs to another form, and
' removes items by grid row. Both methods pick the same source. That source is the GridViewITEMS
' of AbmPaquetes when EstaAbierto reports that form open, and the GridViewITEMS of Presupuestos
' otherwise, so the grid is chosen at each call rather than stored. CARGAR_ITEMS_DEL_PRESUPUESTO
' passes each row's ID_ARTICULO to DEVOLUCION_PRIMARIA to get a code. The code's first character
' picks a C-prefixed or R-prefixed control, and the rest of the code picks which pair. The source
' grid must already hold its rows when either method runs, because nothing here fills it.
Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Walks the source grid's rows and sets Checked to True on one control for each recognised
    ''' code. It never sets a control to False, so a control checked before the call, or by an
    ''' earlier row, stays checked, and calling it twice gives the same result as calling it once.
    ''' Rows whose code matches no Case change nothing.
    ''' </summary>
    Public Sub CARGAR_ITEMS_DEL_PRESUPUESTO()

        ' Holds the first character of the item code, and C selects the C-prefixed control of a
        ' pair.
        Dim TIPO_TRABAJADO As String
        ' Holds the full string returned by DEVOLUCION_PRIMARIA, then is overwritten with that
        ' string minus its first character.
        Dim CODIGO As String
        ' Index of the last grid row visited; it can be negative, and then the loop body never
        ' runs.
        Dim ULTIMA_FILA As Integer

        ' The same open-form test is repeated inside the loop, so the row count and the per-row
        ' reads come from one grid as long as AbmPaquetes does not open or close during the loop.
        If EstaAbierto(AbmPaquetes) Then
            ' RowCount minus 2 stops the loop one row short of the grid's last row. With RowCount
            ' 5, rows 0 to 3 are read and row 4 is not. With RowCount 0 or 1 the bound is -2 or
            ' -1, and no row is read.
            ULTIMA_FILA = AbmPaquetes.GridViewITEMS.RowCount - 2
        Else
            ULTIMA_FILA = Presupuestos.GridViewITEMS.RowCount - 2
        End If


        ' FILA goes straight into GetRowCellValue, so each value from 0 upward is used as the
        ' grid's row handle.
        For FILA = 0 To ULTIMA_FILA

            If EstaAbierto(AbmPaquetes) Then
                ' The row's ID_ARTICULO cell is handed to DEVOLUCION_PRIMARIA along with the names
                ' ARTICULOS, ID_ARTICULO and CODIGO and the value False. The string it returns is
                ' what the rest of the loop parses.
                CODIGO = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", AbmPaquetes.GridViewITEMS.GetRowCellValue(FILA, "ID_ARTICULO"), False)
            Else
                ' Identical to the AbmPaquetes branch except for the grid that is read, so a given
                ' article id yields the same code whichever form is open.
                CODIGO = DEVOLUCION_PRIMARIA("ARTICULOS", "ID_ARTICULO", "CODIGO", Presupuestos.GridViewITEMS.GetRowCellValue(FILA, "ID_ARTICULO"), False)
            End If

            ' The first character decides which control of a pair is set. A code like C-XCAPO
            ' gives TIPO_TRABAJADO C and marks CCAPO, while R-XCAPO, or any other first character,
            ' marks RCAPO.
            TIPO_TRABAJADO = Mid(CODIGO, 1, 1)
            ' Keeps everything after the first character: Len of C-XCAPO is 7, so Mid from
            ' position 2 for 6 characters returns -XCAPO. A one-character code leaves an empty
            ' remainder, which matches no Case. An empty code makes the length -1, which Mid
            ' rejects with an ArgumentException.
            CODIGO = Mid(CODIGO, 2, Len(CODIGO) - 1)


            ' Each Case is a match on the whole remainder, so a code with any extra characters
            ' falls through every Case and its row is ignored.
            Select Case CODIGO
                ' Every Case follows one pattern. When TIPO_TRABAJADO is C, the code checks the
                ' control named C plus the letters after -X, and any other value checks the
                ' R-named one; for example, -XRFAD leads to CRFAD or RRFAD. Adding a code means
                ' adding a Case and both of its controls on this form.
                Case "-XRFAD"
                    If TIPO_TRABAJADO = "C" Then
                        CRFAD.Checked = True
                    Else
                        RRFAD.Checked = True
                    End If

                Case "-XRFAI"
                    If TIPO_TRABAJADO = "C" Then
                        CRFAI.Checked = True
                    Else
                        RRFAI.Checked = True
                    End If
                Case "-XREJI"
                    If TIPO_TRABAJADO = "C" Then
                        CREJI.Checked = True
                    Else
                        RREJI.Checked = True
                    End If
                Case "-XREJS"
                    If TIPO_TRABAJADO = "C" Then
                        CREJS.Checked = True
                    Else
                        RREJS.Checked = True
                    End If
                ' Keys range from two letters after -X, as in -XOD, to six, as in -XFRENTE, so the
                ' remainder is taken with Len instead of a fixed width.
                Case "-XFRENTE"
                    If TIPO_TRABAJADO = "C" Then
                        CFRENTE.Checked = True
                    Else
                        RFRENTE.Checked = True
                    End If
                Case "-XFAD"
                    If TIPO_TRABAJADO = "C" Then
                        CFAD.Checked = True
                    Else
                        RFAD.Checked = True
                    End If
                Case "-XFAI"
                    If TIPO_TRABAJADO = "C" Then
                        CFAI.Checked = True
                    Else
                        RFAI.Checked = True
                    End If
                Case "-XPAD"
                    If TIPO_TRABAJADO = "C" Then
                        CPAD.Checked = True
                    Else
                        RPAD.Checked = True
                    End If
                Case "-XOD"
                    If TIPO_TRABAJADO = "C" Then
                        COD.Checked = True
                    Else
                        ROD.Checked = True
                    End If
                Case "-XOI"
                    If TIPO_TRABAJADO = "C" Then
                        COI.Checked = True
                    Else
                        ROI.Checked = True
                    End If

                ' Many keys come in pairs that differ only in a final D or I, such as -XGFDD and
                ' -XGFDI. Each key has its own C and R controls, so one row checks exactly one
                ' control and never touches the other key of the pair.
                Case "-XGFDD"
                    If TIPO_TRABAJADO = "C" Then
                        CGFDD.Checked = True
                    Else
                        RGFDD.Checked = True
                    End If

                Case "-XGFDI"
                    If TIPO_TRABAJADO = "C" Then
                        CGFDI.Checked = True
                    Else
                        RGFDI.Checked = True
                    End If
                Case "-XGDD"
                    If TIPO_TRABAJADO = "C" Then
                        CGDD.Checked = True
                    Else
                        RGDD.Checked = True
                    End If
                Case "-XGDI"
                    If TIPO_TRABAJADO = "C" Then
                        CGDI.Checked = True
                    Else
                        RGDI.Checked = True
                    End If
                Case "-XMGDD"
                    If TIPO_TRABAJADO = "C" Then
                        CMGDD.Checked = True
                    Else
                        RMGDD.Checked = True
                    End If
                Case "-XMGDI"
                    If TIPO_TRABAJADO = "C" Then
                        CMGDI.Checked = True
                    Else
                        RMGDI.Checked = True
                    End If
                Case "-XGLD"
                    If TIPO_TRABAJADO = "C" Then
                        CGLD.Checked = True
                    Else
                        RGLD.Checked = True
                    End If
                Case "-XGLI"
                    If TIPO_TRABAJADO = "C" Then
                        CGLI.Checked = True
                    Else
                        RGLI.Checked = True
                    End If
                Case "-XCAPO"
                    If TIPO_TRABAJADO = "C" Then
                        CCAPO.Checked = True
                    Else
                        RCAPO.Checked = True
                    End If
                Case "-XNEDD"
                    If TIPO_TRABAJADO = "C" Then
                        CNEDD.Checked = True
                    Else
                        RNEDD.Checked = True
                    End If
                Case "-XNEDI"
                    If TIPO_TRABAJADO = "C" Then
                        CNEDI.Checked = True
                    Else
                        RNEDI.Checked = True
                    End If
                Case "-XLLDD"
                    If TIPO_TRABAJADO = "C" Then
                        CLLDD.Checked = True
                    Else
                        RLLDD.Checked = True
                    End If
                Case "-XLLDI"
                    If TIPO_TRABAJADO = "C" Then
                        CLLDI.Checked = True
                    Else
                        RLLDI.Checked = True
                    End If
                Case "-XTRDD"
                    If TIPO_TRABAJADO = "C" Then
                        CTRDD.Checked = True
                    Else
                        RTRDD.Checked = True
                    End If
                Case "-XTRDI"
                    If TIPO_TRABAJADO = "C" Then
                        CTRDI.Checked = True
                    Else
                        RTRDI.Checked = True
                    End If
                Case "-XED"
                    If TIPO_TRABAJADO = "C" Then
                        CED.Checked = True
                    Else
                        RED.Checked = True
                    End If
                Case "-XEI"
                    If TIPO_TRABAJADO = "C" Then
                        CEI.Checked = True
                    Else
                        REI.Checked = True
                    End If
                Case "-XCEDD"
                    If TIPO_TRABAJADO = "C" Then
                        CCEDD.Checked = True
                    Else
                        RCEDD.Checked = True
                    End If
                Case "-XCEDI"
                    If TIPO_TRABAJADO = "C" Then
                        CCEDI.Checked = True
                    Else
                        RCEDI.Checked = True
                    End If
                Case "-XMPDD"
                    If TIPO_TRABAJADO = "C" Then
                        CMPDD.Checked = True
                    Else
                        RMPDD.Checked = True
                    End If
                Case "-XMPDI"
                    If TIPO_TRABAJADO = "C" Then
                        CMPDI.Checked = True
                    Else
                        RMPDI.Checked = True
                    End If
                Case "-XPDD"
                    If TIPO_TRABAJADO = "C" Then
                        CPDD.Checked = True
                    Else
                        RPDD.Checked = True
                    End If
                Case "-XPDI"
                    If TIPO_TRABAJADO = "C" Then
                        CPDI.Checked = True
                    Else
                        RPDI.Checked = True
                    End If
                ' -XPAD, -XPAR and -XPAT share a prefix but are separate Cases. Because matching
                ' is on the whole string, none of them is taken for another.
                Case "-XPAR"
                    If TIPO_TRABAJADO = "C" Then
                        CPAR.Checked = True
                    Else
                        RPAR.Checked = True
                    End If
                Case "-XTECH"
                    If TIPO_TRABAJADO = "C" Then
                        CTECH.Checked = True
                    Else
                        RTECH.Checked = True
                    End If
                Case "-XZD"
                    If TIPO_TRABAJADO = "C" Then
                        CZD.Checked = True
                    Else
                        RZD.Checked = True
                    End If
                Case "-XZI"
                    If TIPO_TRABAJADO = "C" Then
                        CZI.Checked = True
                    Else
                        RZI.Checked = True
                    End If
                Case "-XLAD"
                    If TIPO_TRABAJADO = "C" Then
                        CLAD.Checked = True
                    Else
                        RLAD.Checked = True
                    End If
                Case "-XLAI"
                    If TIPO_TRABAJADO = "C" Then
                        CLAI.Checked = True
                    Else
                        RLAI.Checked = True
                    End If
                Case "-XMPTD"
                    If TIPO_TRABAJADO = "C" Then
                        CMPTD.Checked = True
                    Else
                        RMPTD.Checked = True
                    End If
                Case "-XMPTI"
                    If TIPO_TRABAJADO = "C" Then
                        CMPTI.Checked = True
                    Else
                        RMPTI.Checked = True
                    End If
                Case "-XPTD"
                    If TIPO_TRABAJADO = "C" Then
                        CPTD.Checked = True
                    Else
                        RPTD.Checked = True
                    End If
                Case "-XPTI"
                    If TIPO_TRABAJADO = "C" Then
                        CPTI.Checked = True
                    Else
                        RPTI.Checked = True
                    End If
                Case "-XVPTD"
                    If TIPO_TRABAJADO = "C" Then
                        CVPTD.Checked = True
                    Else
                        RVPTD.Checked = True
                    End If
                Case "-XVPTI"
                    If TIPO_TRABAJADO = "C" Then
                        CVPTI.Checked = True
                    Else
                        RVPTI.Checked = True
                    End If
                Case "-XLUN"
                    If TIPO_TRABAJADO = "C" Then
                        CLUN.Checked = True
                    Else
                        RLUN.Checked = True
                    End If
                Case "-XTRTD"
                    If TIPO_TRABAJADO = "C" Then
                        CTRTD.Checked = True
                    Else
                        RTRTD.Checked = True
                    End If
                Case "-XTRTI"
                    If TIPO_TRABAJADO = "C" Then
                        CTRTI.Checked = True
                    Else
                        RTRTI.Checked = True
                    End If
                Case "-XLLTD"
                    If TIPO_TRABAJADO = "C" Then
                        CLLTD.Checked = True
                    Else
                        RLLTD.Checked = True
                    End If
                Case "-XLLTI"
                    If TIPO_TRABAJADO = "C" Then
                        CLLTI.Checked = True
                    Else
                        RLLTI.Checked = True
                    End If
                Case "-XNETD"
                    If TIPO_TRABAJADO = "C" Then
                        CNETD.Checked = True
                    Else
                        RNETD.Checked = True
                    End If
                Case "-XNETI"
                    If TIPO_TRABAJADO = "C" Then
                        CNETI.Checked = True
                    Else
                        RNETI.Checked = True
                    End If
                Case "-XGTD"
                    If TIPO_TRABAJADO = "C" Then
                        CGTD.Checked = True
                    Else
                        RGTD.Checked = True
                    End If
                Case "-XGTI"
                    If TIPO_TRABAJADO = "C" Then
                        CGTI.Checked = True
                    Else
                        RGTI.Checked = True
                    End If

                Case "-XMGTD"
                    If TIPO_TRABAJADO = "C" Then
                        CMGTD.Checked = True
                    Else
                        RMGTD.Checked = True
                    End If
                Case "-XMGTI"
                    If TIPO_TRABAJADO = "C" Then
                        CMGTI.Checked = True
                    Else
                        RMGTI.Checked = True
                    End If
                Case "-XGFTD"
                    If TIPO_TRABAJADO = "C" Then
                        CGFTD.Checked = True
                    Else
                        RGFTD.Checked = True
                    End If
                Case "-XGFTI"
                    If TIPO_TRABAJADO = "C" Then
                        CGFTI.Checked = True
                    Else
                        RGFTI.Checked = True
                    End If
                Case "-XPTTD"
                    If TIPO_TRABAJADO = "C" Then
                        CPTTD.Checked = True
                    Else
                        RPTTD.Checked = True
                    End If
                Case "-XPTTI"
                    If TIPO_TRABAJADO = "C" Then
                        CPTTI.Checked = True
                    Else
                        RPTTI.Checked = True
                    End If
                Case "-XFTD"
                    If TIPO_TRABAJADO = "C" Then
                        CFTD.Checked = True
                    Else
                        RFTD.Checked = True
                    End If
                Case "-XFTI"
                    If TIPO_TRABAJADO = "C" Then
                        CFTI.Checked = True
                    Else
                        RFTI.Checked = True
                    End If
                Case "-XTB"
                    If TIPO_TRABAJADO = "C" Then
                        CTB.Checked = True
                    Else
                        RTB.Checked = True
                    End If
                Case "-XPOTD"
                    If TIPO_TRABAJADO = "C" Then
                        CPOTD.Checked = True
                    Else
                        RPOTD.Checked = True
                    End If
                Case "-XPOTI"
                    If TIPO_TRABAJADO = "C" Then
                        CPOTI.Checked = True
                    Else
                        RPOTI.Checked = True
                    End If
                ' -XPT is matched only exactly. The remainders -XPTD, -XPTI, -XPTTD and -XCPT are
                ' different strings and reach their own Cases, never this one.
                Case "-XPT"
                    If TIPO_TRABAJADO = "C" Then
                        CPT.Checked = True
                    Else
                        RPT.Checked = True
                    End If
                Case "-XPC"
                    If TIPO_TRABAJADO = "C" Then
                        CPC.Checked = True
                    Else
                        RPC.Checked = True
                    End If
                Case "-XCPT"
                    If TIPO_TRABAJADO = "C" Then
                        CCPT.Checked = True
                    Else
                        RCPT.Checked = True
                    End If
                Case "-XPAT"
                    If TIPO_TRABAJADO = "C" Then
                        CPAT.Checked = True
                    Else
                        RPAT.Checked = True
                    End If
                ' -XVPDI appears before -XVPDD, unlike most pairs. The order of Cases has no
                ' effect, because all keys are distinct strings and at most one can match.
                Case "-XVPDI"
                    If TIPO_TRABAJADO = "C" Then
                        CVPDI.Checked = True
                    Else
                        RVPDI.Checked = True
                    End If
                Case "-XVPDD"
                    If TIPO_TRABAJADO = "C" Then
                        CVPDD.Checked = True
                    Else
                        RVPDD.Checked = True
                    End If


            End Select

        Next

    End Sub

    ''' <summary>
    ''' Reads the ID_ARTICULO at row handle N from the same grid the loading method would use and
    ''' passes that value to ELIMINAR_ITEM_PRESUPUESTO, which gets only the article id and not the
    ''' row. N must be a handle that grid accepts. Controls checked by CARGAR_ITEMS_DEL_PRESUPUESTO
    ''' are not changed here.
    ''' </summary>
    Private Sub ELIMINAR_ITEM_PRESUPUESTO_PAQUETE(ByVal N As Integer)
        If EstaAbierto(AbmPaquetes) Then
            ' The cell value is forwarded as the Object that GetRowCellValue returns, with no
            ' conversion here.
            ELIMINAR_ITEM_PRESUPUESTO(AbmPaquetes.GridViewITEMS.GetRowCellValue(N, "ID_ARTICULO"))
        Else
            ' Falls back to Presupuestos whenever AbmPaquetes is not open, making the same choice
            ' as CARGAR_ITEMS_DEL_PRESUPUESTO.
            ELIMINAR_ITEM_PRESUPUESTO(Presupuestos.GridViewITEMS.GetRowCellValue(N, "ID_ARTICULO"))
        End If
    End Sub

End Class
