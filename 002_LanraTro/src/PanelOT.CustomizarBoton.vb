Imports LanraTro.Funciones
Imports LanraTro.ControlesUsuario
Partial Public Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the tile setup dialog and applies its choice to one tile pair, btnNN and titNN, where
    ''' NN is Indice written with two digits. For example, Indice 3 works on btn03 and tit03. Indice
    ''' is expected to be 1 to 28. Any other value matches no Case, so the dialog is still shown and
    ''' disposed but no tile changes. Every value is read from the dialog's controls after
    ''' ShowDialog returns and before the Dispose at the end.
    ''' </summary>
    Private Sub CUSTOMIZAR(ByVal Indice As Integer)
        'indice corresponde al btn1, btn2....hasta btn28
        CustomizarItemPanelOt.ShowDialog()
        ' The dialog result is not checked here. The text "cancelado" in lblboton is the only
        ' cancel signal. Any other text, including an empty label, counts as accept and the tile
        ' is rewritten. On cancel, only the Dispose below runs.
        If CustomizarItemPanelOt.lblboton.Text <> "cancelado" Then
            ' Each Case names its own control pair directly, with no lookup by name. A new tile
            ' needs its own Case as well as its controls.
            Select Case Indice
                ' Case 1 matches only an Indice of exactly 1. An Indice of 0 or any negative value
                ' finds no Case, so no tile is touched and only the Dispose after the Select runs,
                ' leaving the panel as it was before the call.
                Case 1
                    ' The With block targets only the button. The caption label tit01 is written
                    ' out in full inside it.
                    With btn01
                        ' The N/A test looks at the displayed text, not at EditValue. It relies on
                        ' the lookup showing N/A as the text of that entry.
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            ' Back and border colours are both set to Transparent so no outline of
                            ' the tile is left. The button's Visible and Enabled are not touched,
                            ' so it keeps its place on the panel.
                            .Appearance.BackColor = Color.Transparent
                            ' On this branch the colour held by lblcolor in the dialog is never
                            ' read, so a colour picked together with N/A is dropped and the tile
                            ' ends up with neither fill nor outline.
                            .Appearance.BorderColor = Color.Transparent
                            ' An Integer assigned to the String Text property is converted, so the
                            ' button shows "0".
                            .Text = 0
                            ' Only the caption label is hidden. The button stays on the panel as a
                            ' transparent "0".
                            tit01.Visible = False
                        Else
                            ' Back and border colours both come from the BackColor of lblcolor, so
                            ' the tile is one solid colour with no separate border.
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The selected EditValue goes into the query text as it is. For an
                            ' EditValue of 7 the query reads: Select ID_EO,CERRADA_B,ANULADA_B
                            ' from [OT] where ID_EO=7 AND CERRADA_B <> 0 AND ANULADA_B <> 0.
                            ' Whatever USR_SQL.CANTIDAD_REGISTROS returns for that text becomes
                            ' the button text. If the call throws, the colours set above are
                            ' already applied while tit01 keeps its earlier text and visibility.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            ' The caption takes the lookup's display text, while the query above
                            ' uses EditValue. Both are read from the same selection in the dialog.
                            tit01.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            ' The text is set before the label is made visible, so a label that
                            ' was hidden never shows its old caption.
                            tit01.Visible = True
                        End If
                    End With
                ' Cases 2 to 28 repeat case 1 line for line, each with the button and label of its
                ' own number. A change to the clear or set steps has to be made in all 28
                ' branches, or the tiles will behave differently.
                Case 2
                    ' With btn02 fixes the target once for the whole block. .Appearance and .Text
                    ' inside it refer to btn02, while tit02 is a separate control and has to be
                    ' named in full, as in every other Case.
                    With btn02
                        ' The test compares the whole text. An empty text, as when nothing is
                        ' selected, or N/A with an extra trailing space, is not equal to N/A, so
                        ' it takes the Else branch and the query is run.
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            ' Whatever count the button showed before is replaced by 0, so a
                            ' cleared tile shows 0 no matter which entry it held earlier.
                            .Text = 0
                            ' tit02 is hidden but its Text is left unchanged. The old caption
                            ' stays stored in the label, and it is replaced only when the Else
                            ' branch writes a new one before showing the label again.
                            tit02.Visible = False
                        Else
                            ' Whatever colour lblcolor holds when the dialog has closed becomes
                            ' the tile colour. For example, if lblcolor was red at that moment,
                            ' btn02 ends up with a red face and a red border.
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Both flags must be non-zero for a row to match. With an EditValue of
                            ' 12 the text sent is ... where ID_EO=12 AND CERRADA_B <> 0 AND
                            ' ANULADA_B <> 0, so a row with ID_EO 12, CERRADA_B 1 and ANULADA_B 0
                            ' is left out.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            ' Two tiles set to the same entry get the same caption and run the
                            ' same query text, so apart from the colour chosen for each, only the
                            ' moment each count was taken can set them apart.
                            tit02.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit02.Visible = True
                        End If
                    End With
                Case 3
                    ' Only the one tile named by Indice changes per call. Here that is pair 03;
                    ' the other 27 pairs keep the colours, counts and captions they already had.
                    With btn03
                        ' On the N/A branch no query is run and EditValue is never read, so
                        ' choosing N/A never reaches the database.
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit03.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The & operator turns a Nothing EditValue into an empty string, so
                            ' with no value the text becomes ... where ID_EO= AND CERRADA_B <> 0
                            ' AND ANULADA_B <> 0 and is passed on as it is. What happens with that
                            ' text is decided inside CANTIDAD_REGISTROS.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit03.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit03.Visible = True
                        End If
                    End With
                Case 4
                    ' btn04 and tit04 are tied together only by their shared number in the names.
                    ' If either control is renamed on the form, this Case has to be changed by
                    ' hand to match.
                    With btn04
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit04.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' No quotes are put around EditValue, so its text lands in the query
                            ' as a bare literal. A numeric value such as 40 gives ID_EO=40, while
                            ' a text value such as ABC would give ID_EO=ABC.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            ' The caption is copied from the display text even when that text is
                            ' empty, and the next line still makes tit04 visible, so a selection
                            ' with an empty display text shows a visible but blank caption.
                            tit04.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit04.Visible = True
                        End If
                    End With
                Case 5
                    With btn05
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit05.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The square brackets delimit OT as an identifier in the SQL text. The
                            ' select list names three columns, but only the WHERE clause decides
                            ' which rows match.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit05.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            ' Setting Visible back to True shows tit05 in the place it already has
                            ' on the form. This method changes no size or position of any control.
                            tit05.Visible = True
                        End If
                    End With
                Case 6
                    With btn06
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit06.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The count is taken once, while the tile is being customized. Nothing
                            ' in this method runs the query again, so the number stays as read
                            ' here until something writes btn06.Text anew.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit06.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit06.Visible = True
                        End If
                    End With
                Case 7
                    With btn07
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit07.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Because the filter uses <> 0 rather than = 1, any non-zero flag
                            ' counts. For ID_EO 30, a row with CERRADA_B -1 and ANULADA_B -1
                            ' matches, as does one with 1 and 1, while a row with 1 and 0 does
                            ' not.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit07.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit07.Visible = True
                        End If
                    End With
                Case 8
                    With btn08
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit08.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The value returned by CANTIDAD_REGISTROS is converted to the String
                            ' Text of btn08 the same way the 0 on the other branch is, so the
                            ' function does not have to return a String.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit08.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit08.Visible = True
                        End If
                    End With
                Case 9
                    With btn09
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit09.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Customizing a tile again with the same entry runs the query again
                            ' and rewrites the colours and the caption, so repeating the choice
                            ' puts the count as it is at that moment into btn09.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit09.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit09.Visible = True
                        End If
                    End With
                Case 10
                    ' From Indice 10 upward the number already has two digits, so btn10 uses it as
                    ' it is, while 1 to 9 carry a leading zero, as in btn09.
                    With btn10
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit10.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' There is no Try around this call. If CANTIDAD_REGISTROS throws, the
                            ' exception leaves CUSTOMIZAR from this line, the Dispose at the end
                            ' of the method is not reached, and the exception passes to the
                            ' caller.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit10.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit10.Visible = True
                        End If
                    End With
                Case 11
                    With btn11
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit11.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' For an EditValue of 105 this sends Select ID_EO,CERRADA_B,ANULADA_B
                            ' from [OT] where ID_EO=105 AND CERRADA_B <> 0 AND ANULADA_B <> 0, and
                            ' btn11 shows the returned value as its text.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit11.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit11.Visible = True
                        End If
                    End With
                Case 12
                    With btn12
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit12.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Each read of GridLookUpEditEO goes back to the dialog's control. In
                            ' this branch Text is read twice, once for the N/A test and once for
                            ' the caption, and EditValue once, all after ShowDialog has returned.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit12.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit12.Visible = True
                        End If
                    End With
                Case 13
                    With btn13
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit13.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit13.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit13.Visible = True
                        End If
                    End With
                Case 14
                    With btn14
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit14.Visible = False
                        Else
                            ' A tile can go from cleared to set in one call. If btn14 was
                            ' transparent with tit14 hidden, this branch gives it the lblcolor
                            ' colour, a new count and a visible caption in a single pass.
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit14.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit14.Visible = True
                        End If
                    End With
                Case 15
                    With btn15
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit15.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The display Text chose the branch, but only EditValue enters the
                            ' query, so two entries with different display texts and the same
                            ' EditValue produce the same query and the same count.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit15.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit15.Visible = True
                        End If
                    End With
                Case 16
                    With btn16
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit16.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit16.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit16.Visible = True
                        End If
                    End With
                Case 17
                    With btn17
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit17.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The returned value replaces the previous text of btn17 completely.
                            ' No earlier count is added to it or kept anywhere else.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit17.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit17.Visible = True
                        End If
                    End With
                Case 18
                    With btn18
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit18.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' The SQL text is built fresh on each call from the current EditValue.
                            ' Nothing from an earlier call or from another tile is reused.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit18.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit18.Visible = True
                        End If
                    End With
                Case 19
                    With btn19
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit19.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Traced for Indice 19 with a display text of Line A and EditValue 19:
                            ' btn19 takes the lblcolor colour, its text becomes the value returned
                            ' for ... where ID_EO=19 AND ..., and tit19 reads Line A and is shown.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit19.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit19.Visible = True
                        End If
                    End With
                Case 20
                    With btn20
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit20.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit20.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit20.Visible = True
                        End If
                    End With
                ' Select Case runs only the first Case that matches and then jumps to End Select,
                ' so once the With block for btn21 ends, no other tile is looked at in this call.
                Case 21
                    With btn21
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit21.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit21.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit21.Visible = True
                        End If
                    End With
                Case 22
                    With btn22
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit22.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit22.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit22.Visible = True
                        End If
                    End With
                Case 23
                    With btn23
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit23.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' ID_EO is compared with =, so only rows for exactly the selected
                            ' value count. With EditValue 3, rows with ID_EO 30 or 13 are not
                            ' included in btn23.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit23.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit23.Visible = True
                        End If
                    End With
                Case 24
                    With btn24
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            ' For example, if tile 24 showed a count of 5 with the caption Line B
                            ' and is now set to N/A, btn24 becomes transparent and shows 0, and
                            ' tit24 is hidden while still holding Line B.
                            tit24.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit24.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit24.Visible = True
                        End If
                    End With
                Case 25
                    With btn25
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit25.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' Back colour and border colour come from two reads of the same
                            ' lblcolor. The dialog is not shown again between them, so both get
                            ' the same colour.
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit25.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit25.Visible = True
                        End If
                    End With
                Case 26
                    With btn26
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit26.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' By the time the query runs, btn26 already has its new colours. When
                            ' the call returns normally, the colour, the count and the caption of
                            ' the tile all come from the same dialog choice.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit26.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit26.Visible = True
                        End If
                    End With
                Case 27
                    With btn27
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit27.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' For Indice 27 with EditValue 3, the text ends in where ID_EO=3 AND
                            ' CERRADA_B <> 0 AND ANULADA_B <> 0, and btn27 shows whatever is
                            ' returned for it.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit27.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            tit27.Visible = True
                        End If
                    End With
                ' This is the last tile. Higher indexes fall through the Select without any
                ' effect.
                Case 28
                    With btn28
                        If CustomizarItemPanelOt.GridLookUpEditEO.Text = "N/A" Then
                            .Appearance.BackColor = Color.Transparent
                            .Appearance.BorderColor = Color.Transparent
                            .Text = 0
                            tit28.Visible = False
                        Else
                            .Appearance.BackColor = CustomizarItemPanelOt.lblcolor.BackColor
                            .Appearance.BorderColor = CustomizarItemPanelOt.lblcolor.BackColor
                            ' This is the last read of EditValue in the method. After it, the
                            ' caption line reads the dialog once more, and then only the Dispose
                            ' touches CustomizarItemPanelOt.
                            .Text = USR_SQL.CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & CustomizarItemPanelOt.GridLookUpEditEO.EditValue & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                            tit28.Text = CustomizarItemPanelOt.GridLookUpEditEO.Text
                            ' After tit28 is shown, control leaves the With, Select and If blocks
                            ' and goes straight to the Dispose.
                            tit28.Visible = True
                        End If
                    End With
            End Select
        End If
        ' This runs on both the cancel and the accept path, and only after every value has been
        ' read from the dialog. Moving it above the Select would make those reads act on a
        ' disposed form.
        CustomizarItemPanelOt.Dispose()
    End Sub
End Class
