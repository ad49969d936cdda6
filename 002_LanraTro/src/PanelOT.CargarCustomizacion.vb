' Fills a grid of up to 28 status tiles on the panel form, each a title label titNN paired with a
' button btnNN, from the rows of the [ESTADOS OT PANEL] table. CARGAR_CUSTOMIZACION reads that
' table in INDICE order over one SqlConnection. For each row it gets a status text from
' DEVOLUCION_PRIMARIA, a number from CANTIDAD_REGISTROS and a colour from the RGB column. The
' row's INDICE picks the slot, and the status text decides whether that slot is blanked or shown
' with its count and colour. Any exception stops the pass and is passed to PROCESAR_ERROR, and the
' function returns False while slots already filled keep their new look.
Imports KG_KernGeneral.KRN_ManejoDeErrores
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Drawing

Partial Public Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FUNCIONES"


    ''' <summary>
    ''' Returns True once every row of the table has been applied, and False if anything throws on
    ''' the way: opening the connection, a query, a column conversion or one of the helper calls.
    ''' Slots whose INDICE has no row are never touched, so they keep the text, colour and
    ''' visibility they had before the call. A repeated call therefore refreshes only the slots the
    ''' table lists.
    ''' </summary>
    Public Function CARGAR_CUSTOMIZACION() As Boolean
        ' Declared outside the Try and set to Nothing so the Catch block can tell whether a
        ' connection object was ever created before it disposes of it.
        Dim CNX As SqlConnection = Nothing
        Try
            ' Holds the count for the row being processed; it is reassigned on every pass of the
            ' loop, so no value carries over from one slot to the next.
            Dim CantidadOT As Integer
            ' The connection string comes from the shared project variables. The connection is
            ' opened just below and closed on the success path or released in the Catch block.
            CNX = New SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlCommand
            Dim I As Integer = 0

            'Cargo los controles del Panel de acuerdo a la tabla ESTADOS OT PANEL
            '-----------------------------------------------------------------------
            CNX.Open()
            ' The query fetches all columns, but only ID_EO, RGB and INDICE are read below.
            ' Ordering by INDICE fills the slots in ascending order. If two rows share an INDICE,
            ' the row read later overwrites the slot, and this ORDER BY does not fix which of the
            ' two comes later.
            cmd = New SqlCommand("Select * from [ESTADOS OT PANEL] order by INDICE", CNX)
            ' The reader keeps CNX busy for the whole loop; the lookups made inside the loop are
            ' not handed CNX and get their values through their own calls.
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' With an empty table the loop is skipped, no tile changes and the function still
            ' returns True.
            If dr.HasRows Then
                While dr.Read
                    ' The returned text serves two purposes: it becomes the tile's title, and it
                    ' is tested against "N/A" to choose between blanking and showing the slot.
                    ' ID_EO is passed straight from the reader without conversion.
                    Dim EO As String = DEVOLUCION_PRIMARIA("ESTADOS OT", "ID_EO", "EO", dr("ID_EO"), False)
                    ' The count is the number of OT rows with this ID_EO whose CERRADA_B and
                    ' ANULADA_B are both non-zero. The id is pasted into the SQL text, so for
                    ' ID_EO = 5 the query ends "where ID_EO=5 AND CERRADA_B <> 0 AND ANULADA_B <> 0".
                    ' It is shown on the row's button unless the status is "N/A".
                    CantidadOT = CANTIDAD_REGISTROS("Select ID_EO,CERRADA_B,ANULADA_B from [OT] where ID_EO=" & dr("ID_EO") & " AND CERRADA_B <> 0 AND ANULADA_B <> 0")
                    ' A NULL RGB gives the tile no colour, as for "N/A".
                    Dim ColorEO As Color = Color.Transparent
                    ' The IsDBNull test is needed because converting a DBNull to the Integer that
                    ' Color.FromArgb takes would throw, which would send the whole load to the
                    ' Catch block over a single missing colour.
                    If Not IsDBNull(dr("RGB")) Then ColorEO = Color.FromArgb(dr("RGB"))
                    ' CInt throws on a NULL INDICE, which ends the load through the Catch block.
                    ' An INDICE outside 1 to 28 matches no Case, so that row's lookups run but
                    ' change nothing on screen.
                    Select Case CInt(dr("INDICE"))
                        Case 1
                            ' The title text is set before the branch, so the label of an "N/A"
                            ' slot still holds "N/A" even though it is hidden.
                            Me.tit01.Text = EO
                            With Me.btn01
                                ' The "N/A" branch does not set .Text, so the button keeps
                                ' whatever count an earlier call put there; only its colours
                                ' become transparent.
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    ' Only the title is hidden here; the button itself is not made
                                    ' invisible, it just loses its colours.
                                    Me.tit01.Visible = False
                                Else
                                    ' The count read above for this row is converted to text for
                                    ' the button.
                                    .Text = CantidadOT
                                    ' Color.FromArgb(Integer) reads the stored value as 32-bit
                                    ' ARGB, with alpha in the high byte. For example, 16711680
                                    ' (0x00FF0000) gives red with alpha 0, which draws fully
                                    ' transparent. -65536 (0xFFFF0000) gives opaque red. So the
                                    ' RGB column must hold the alpha byte as well as the colour.
                                    .Appearance.BackColor = ColorEO
                                    ' Border and background get the same colour so the tile reads
                                    ' as one solid block. When RGB was NULL, ColorEO is
                                    ' transparent, so the tile has no colour but still shows its
                                    ' title and count.
                                    .Appearance.BorderColor = ColorEO
                                    ' This reverses the hiding done on an earlier call when the
                                    ' slot was "N/A", so a status renamed in the table reappears
                                    ' on the next load.
                                    Me.tit01.Visible = True
                                End If
                            End With
                        ' Cases 2 to 28 repeat case 1 exactly, each with its own titNN/btnNN pair
                        ' and the same count and colour rules. A change to how a tile is filled
                        ' must be made in all 28 cases, or the slots will start to behave
                        ' differently.
                        Case 2
                            ' For example, a row with INDICE 2 whose count comes back 0 shows "0"
                            ' on btn02. Zero gets no special handling; only the "N/A" text hides a
                            ' slot.
                            Me.tit02.Text = EO
                            With Me.btn02
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit02.Visible = False
                                Else
                                    ' The Integer is turned into text implicitly, so a count of 12
                                    ' shows as "12", with no padding or formatting.
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit02.Visible = True
                                End If
                            End With
                        Case 3
                            Me.tit03.Text = EO
                            With Me.btn03
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit03.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit03.Visible = True
                                End If
                            End With
                        Case 4
                            Me.tit04.Text = EO
                            With Me.btn04
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit04.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit04.Visible = True
                                End If
                            End With
                        Case 5
                            Me.tit05.Text = EO
                            With Me.btn05
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit05.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit05.Visible = True
                                End If
                            End With
                        Case 6
                            Me.tit06.Text = EO
                            With Me.btn06
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit06.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit06.Visible = True
                                End If
                            End With
                        Case 7
                            Me.tit07.Text = EO
                            With Me.btn07
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit07.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit07.Visible = True
                                End If
                            End With
                        ' For example, if two rows both have INDICE 8, tit08 and btn08 end up
                        ' showing only the row read second; the first row's lookups still run, but
                        ' its result is overwritten.
                        Case 8
                            Me.tit08.Text = EO
                            With Me.btn08
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit08.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit08.Visible = True
                                End If
                            End With
                        Case 9
                            Me.tit09.Text = EO
                            With Me.btn09
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit09.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit09.Visible = True
                                End If
                            End With
                        Case 10
                            Me.tit10.Text = EO
                            With Me.btn10
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit10.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit10.Visible = True
                                End If
                            End With
                        Case 11
                            Me.tit11.Text = EO
                            With Me.btn11
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit11.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit11.Visible = True
                                End If
                            End With
                        Case 12
                            Me.tit12.Text = EO
                            With Me.btn12
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit12.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit12.Visible = True
                                End If
                            End With
                        Case 13
                            Me.tit13.Text = EO
                            With Me.btn13
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit13.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit13.Visible = True
                                End If
                            End With
                        ' For example, if slot 14 was "N/A" on one call and holds a real status on
                        ' the next, the Else branch sets the new count, the colours and the
                        ' title's visibility again, so nothing from the blanked state remains.
                        Case 14
                            Me.tit14.Text = EO
                            With Me.btn14
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit14.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit14.Visible = True
                                End If
                            End With
                        Case 15
                            Me.tit15.Text = EO
                            With Me.btn15
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit15.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit15.Visible = True
                                End If
                            End With
                        Case 16
                            Me.tit16.Text = EO
                            With Me.btn16
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit16.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit16.Visible = True
                                End If
                            End With
                        Case 17
                            Me.tit17.Text = EO
                            With Me.btn17
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit17.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit17.Visible = True
                                End If
                            End With
                        Case 18
                            Me.tit18.Text = EO
                            With Me.btn18
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit18.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit18.Visible = True
                                End If
                            End With
                        Case 19
                            Me.tit19.Text = EO
                            With Me.btn19
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit19.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit19.Visible = True
                                End If
                            End With
                        Case 20
                            Me.tit20.Text = EO
                            With Me.btn20
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit20.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit20.Visible = True
                                End If
                            End With
                        ' For example, if the table only holds INDICE 1 to 20, this Case and the
                        ' ones after it never run, and tiles 21 to 28 keep whatever the designer
                        ' or a previous call gave them.
                        Case 21
                            Me.tit21.Text = EO
                            With Me.btn21
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit21.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit21.Visible = True
                                End If
                            End With
                        Case 22
                            Me.tit22.Text = EO
                            With Me.btn22
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit22.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit22.Visible = True
                                End If
                            End With
                        Case 23
                            Me.tit23.Text = EO
                            With Me.btn23
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit23.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit23.Visible = True
                                End If
                            End With
                        Case 24
                            Me.tit24.Text = EO
                            With Me.btn24
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit24.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit24.Visible = True
                                End If
                            End With
                        Case 25
                            Me.tit25.Text = EO
                            With Me.btn25
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit25.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit25.Visible = True
                                End If
                            End With
                        Case 26
                            Me.tit26.Text = EO
                            With Me.btn26
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit26.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit26.Visible = True
                                End If
                            End With
                        Case 27
                            Me.tit27.Text = EO
                            With Me.btn27
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit27.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit27.Visible = True
                                End If
                            End With
                        ' This is the highest slot the form has; a row with INDICE 29 or above, or
                        ' 0 or below, falls through the Select without any effect.
                        Case 28
                            Me.tit28.Text = EO
                            With Me.btn28
                                If EO = "N/A" Then
                                    .Appearance.BackColor = Color.Transparent
                                    .Appearance.BorderColor = Color.Transparent
                                    Me.tit28.Visible = False
                                Else
                                    .Text = CantidadOT
                                    .Appearance.BackColor = ColorEO
                                    .Appearance.BorderColor = ColorEO
                                    Me.tit28.Visible = True
                                End If
                            End With
                    End Select
                End While
            End If
            ' The connection is closed only on this success path; the failure path releases it in
            ' the Catch block instead.
            CNX.Close()
            ' True means the loop finished, not that all 28 slots were filled; unlisted slots are
            ' left as they were.
            Return True
        Catch ex As Exception
            ' Dispose also closes an open connection, so it is released whether the failure came
            ' before or after Open succeeded.
            If CNX IsNot Nothing Then CNX.Dispose()
            ' The main screen's cursor is reset to the default only on this failure path; the
            ' success path leaves the cursor as it finds it.
            PantallaPrincipal.Cursor = Cursors.Default
            ' Inside a Catch block, Visual Basic fills the Err object from the caught exception,
            ' so Err.Number and Err.Description here describe the exception that ended the load.
            PROCESAR_ERROR("CARGAR_CUSTOMIZACION", Err.Number, Err.Description, True, False)
            ' Clearing Err keeps this failure from showing up in any later Err check made by the
            ' caller.
            Err.Clear()
            ' False tells the caller the tiles may be only partly refreshed, since slots handled
            ' before the exception keep their new values.
            Return False
        End Try
    End Function

#End Region

End Class
