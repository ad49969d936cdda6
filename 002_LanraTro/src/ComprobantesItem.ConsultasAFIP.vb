' Handles the item-entry and checking side of the voucher form: registering an unknown barcode as
' a new article straight from the items grid, keeping the follow-up caption and suspension flag
' current, and checking a voucher against AFIP. The two AFIP checks turn the voucher type and
' letter into a numeric type code, then poll the service up to ten times, keeping a progress
' window on screen while they wait. CONTROL_IVAS scans the grid rows and leaves the last rate it
' saw in the shared IvaUnico. A timer keeps HayInternet current for non-provider vouchers.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    'CONTROL DE DATOS

    Private Sub RepositoryItemGridLookUpEditCODIGOS_Leave(sender As Object, e As System.EventArgs) Handles RepositoryItemGridLookUpEditCODIGOS.Leave
        'Si Detecta con el Cod Barras
        If USR_SQL.PARAMETRO_SISTEMA("CODBARRAS") = "S" And CodBarras <> "" Then
            ' Counts articles whose CODIGO equals the scanned barcode, with single quotes doubled
            ' so the value stays inside the SQL literal; the rest of this block runs only when no
            ' article matches.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & Replace(CodBarras, "'", "''") & "'") < 1 Then

                ' With the ADD_AUTO parameter off, the unknown code is not created: the row is
                ' deleted further down and focus returns to CODIGO.
                If USR_SQL.PARAMETRO_SISTEMA("ADD_AUTO") = "S" Then

                    If EsProveedor = False Then
                        ' Only the non-provider side needs the VE_ING_INS permission; when it is
                        ' denied, the editor closes and CodBarras is left as it was.
                        If USR_SQL.AUTORIZAR_PERMISO("VE_ING_INS") = False Then
                            GridViewITEMS.ActiveEditor.Hide()
                            Exit Sub
                        End If
                    End If

                    ' These shared flags put AbmArticulos into its quick-add mode; the dialog
                    ' reports the new article's id through ValorNuevoSimple, so it is cleared
                    ' first to tell a save from a cancel.
                    AgregaItem = True
                    IdNexoItem = 0
                    ValorNuevoSimple = ""
                    ModoAddSimple = True
                    AbmArticulos.ShowDialog()
                    AbmArticulos.Dispose()
                    ModoAddSimple = False
                    ' An empty value means the dialog was closed without saving, so the pending
                    ' row is dropped and a fresh one is started on CODIGO.
                    If ValorNuevoSimple = "" Then 'Cancelo
                        GridViewITEMS.CancelUpdateCurrentRow()
                        GridViewITEMS.AddNewRow()
                        GridViewITEMS.FocusedColumn = GridViewITEMS.Columns("CODIGO")
                        Exit Sub
                    Else
                        ' The article tables are rebuilt so the lookup editors include the article
                        ' just created.
                        CreateDataTableARTICULOS(True)
                        CreateDataTableCOD_ARTICULOS(True)
                        'si no esta va a Agregar, si la detecta , simplemente la toma,, detecta el foco sobre la grilla y el add enter, si lo detecta suma cantidad
                        If Not ValorNuevoSimple Is Nothing Then

                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_ARTICULO", ValorNuevoSimple) '---> se pone el nombre del campo por que la unica columna del layout (en vista construccion existe el campo) es esta
                            ' Loads the article's detail into mItemVenta, passing False for
                            ' letters A, X and M and True for B and C; any other letter leaves
                            ' mItemVenta unrefreshed.
                            Select Case txtLETRA.Text
                                Case "A", "X", "M"
                                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, ValorNuevoSimple, False)
                                Case "B", "C"
                                    USR_SQL.DEVOLUCION_DETALLE_ITEM_COMPROBANTES(GridLookUpEditEntidades.EditValue, ValorNuevoSimple, True)
                            End Select

                            ' Short pause before the values loaded into mItemVenta are copied into
                            ' the row.
                            Threading.Thread.Sleep(100)
                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion) '---> se pone el nombre del campo por que la unica columna del layout (en vista construccion existe el campo) es esta
                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "RUBRO", mItemVenta.Rubro)

                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "COSTO", mItemVenta.PCosto)
                            ' Purchase vouchers are priced at cost; sales vouchers use the selling
                            ' price.
                            If EsProveedor = True Then
                                GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "PUNIT", mItemVenta.PCosto)
                            Else
                                GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "PUNIT", mItemVenta.PUnitario)
                            End If

                            GridViewITEMS.SetRowCellValue(GridViewITEMS.FocusedRowHandle, "CANTIDAD", 1)

                            ' Moves focus to the fourth visible column so the user continues
                            ' there.
                            GridViewITEMS.FocusedColumn = GridViewITEMS.VisibleColumns(3)
                        End If
                    End If

                    ValorNuevoSimple = ""
                Else
                    GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
                    GridViewITEMS.FocusedColumn = GridViewITEMS.Columns("CODIGO")
                End If
                ' Only reached on the paths that finish normally; the early exits above leave
                ' CodBarras set.
                CodBarras = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the window title from the follow-up due for this voucher: a positive day count is
    ''' days remaining, zero means today, and a negative one is shown as a delay, e.g. -3 gives "Hay
    ''' un ATRASO de 3 días".
    ''' </summary>
    Private Sub CALCULA_CAPTION()
        'Titulo
        If tbl.Rows.Count <= 0 Then
            Me.Text = "[ n/a ] - Gestión seguimiento"
        Else
            Me.Text = "[ " & Referencia & " ] - Gestión Seguimiento -> "
            DIAS_ENTREVISTA = DEVOLVER_DIAS_ULTIMO_SEGUIMIENTO(IdNexoItemLocal)
            If DIAS_ENTREVISTA > 0 Then
                Me.Text &= "Faltan " & DIAS_ENTREVISTA & " días para llamar."
            ElseIf DIAS_ENTREVISTA = 0 Then
                Me.Text &= "Realizar llamada de gestión HOY !!!"
            Else
                Me.Text &= "Hay un ATRASO de " & Math.Abs(DIAS_ENTREVISTA) & " días en la gestión !!!"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the follow-up manager for this voucher and refreshes the caption afterwards, since the
    ''' dialog can change the due dates.
    ''' </summary>
    Private Sub btnSeguimiento_Click(sender As Object, e As System.EventArgs) Handles btnSeguimiento.Click

        ' msRefSeg tells GestorSeguimientos which voucher's follow-ups to show.
        msRefSeg = IdNexoItemLocal

        If mbAddNewFlag = True Then

            ' For a new voucher with the second imputation option selected, an open follow-up (not
            ' suspended, not completed) is created first if none exists, due on the voucher's
            ' expiry date.
            If RadioGroupFormaImputacion.SelectedIndex = 1 Then
                'Siempre tiene que haber un registro en la gestion ----> 
                If EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal) = False Then
                    'No lo saco pero ahora el sistema en vez de salvar el ID esta descartando la info automaticamente
                    If INGRESAR_PRIMER_SEGUIMIENTO("Seguimiento Inicial", "FP", IdNexoItemLocal, "Control Comprobante", "(Sin Detallar)", txtFechaVencimiento.Text, IdUsuarioActivo) = False Then
                        MsgBox("No se pudo ingresar el seguimiento inicial.", MsgBoxStyle.Exclamation)
                    End If
                End If
            End If

        End If

        GestorSeguimientos.ShowDialog()
        GestorSeguimientos.Dispose()
        CALCULA_CAPTION()
    End Sub
    ''' <summary>
    ''' Mirrors the toggle into SUSPENDIDO_B for every follow-up row of this voucher; it does
    ''' nothing when no reference is set or no follow-up exists yet.
    ''' </summary>
    Private Sub btnSegSuspendido_CheckedChanged(sender As Object, e As System.EventArgs) Handles btnSegSuspendido.CheckedChanged
        If IdNexoItemLocal = Nothing Then Exit Sub
        If EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where ID_REF=" & IdNexoItemLocal) = True Then
            If btnSegSuspendido.Checked = True Then
                ' Stop breaks into the debugger when the update reports failure.
                If EJECUTAR_SQL("update SEGUIMIENTOS set SUSPENDIDO_B=1 where ID_REF=" & IdNexoItemLocal) = False Then Stop
            Else
                If EJECUTAR_SQL("update SEGUIMIENTOS set SUSPENDIDO_B=0 where ID_REF=" & IdNexoItemLocal) = False Then Stop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirms the CAE by repeating the CAE query until feCAE and feCAEControl agree, with up to
    ''' ten tries 300 ms apart; True means they matched and False means no match or an exception.
    ''' </summary>
    Private Function CONSULTA_CAE_COMPROBANTE() As Boolean

        Dim TIPO_COMP As String

        Dim i As Integer
        Dim TIPO_CMP As String

        ' With no number entered, the number becomes "1" padded to eight digits. CInt later
        ' removes the padding, so "00000001" is sent as "1".
        If txtNroComprobante.Text = "" Then
            txtNroComprobante.Text = USR_SQL.MASCARA_CEROS("1", 8)
        End If


        ' The key is the upper-cased voucher type plus the letter, e.g. "NOTA DE CRÉDITO B"
        ' selects "8"; the FCE variants use the 2xx codes listed below.
        TIPO_CMP = txtTC.Text.ToUpper & " " & txtLETRA.Text
        Select Case TIPO_CMP
            Case "FACTURA A"
                TIPO_COMP = "1"
            Case "NOTA DE DÉBITO A"
                TIPO_COMP = "2"
            Case "NOTA DE CRÉDITO A"
                TIPO_COMP = "3"
            Case "FACTURA B"
                TIPO_COMP = "6"
            Case "NOTA DE DÉBITO B"
                TIPO_COMP = "7"
            Case "NOTA DE CRÉDITO B"
                TIPO_COMP = "8"
            Case "FACTURA C"
                TIPO_COMP = "11"
            Case "NOTA DE DÉBITO C"
                TIPO_COMP = "12"
            Case "NOTA DE CRÉDITO C"
                TIPO_COMP = "13"
            Case "FACTURA M"
                TIPO_COMP = "51"
            Case "NOTA DE DÉBITO M"
                TIPO_COMP = "52"
            Case "NOTA DE CRÉDITO M"
                TIPO_COMP = "53"

                'FCE 

            Case "FCE FACTURA A"
                TIPO_COMP = "201"
            Case "FCE FACTURA B"
                TIPO_COMP = "206"
            Case "FCE FACTURA C"
                TIPO_COMP = "211"

            Case "FCE NOTA DE DÉBITO A"
                TIPO_COMP = "202"
            Case "FCE NOTA DE DÉBITO B"
                TIPO_COMP = "207"
            Case "FCE NOTA DE DÉBITO C"
                TIPO_COMP = "212"

            Case "FCE NOTA DE CRÉDITO A"
                TIPO_COMP = "203"
            Case "FCE NOTA DE CRÉDITO B"
                TIPO_COMP = "208"
            Case "FCE NOTA DE CRÉDITO C"
                TIPO_COMP = "213"

        End Select

        Try

            i = 0

            ' The notice window stays open while the loop runs.
            AvisoFE.Show()
            AvisoFE.Refresh()

            Do
                ' The taxpayer CUIT comes from system parameters with its hyphens removed, and the
                ' point of sale is sent as an integer.
                CONSULTAR_CAE4(TIPO_COMP, CInt(txtNroComprobante.Text).ToString, Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", ""), CInt(txtNroTalonario.Text))
                If feCAE = feCAEControl Then
                    Exit Do
                Else
                    i = i + 1
                    Threading.Thread.Sleep(300)
                    AvisoControlFE.lblPaso2.Text = "Constatar CAE sistema y AFIP intento ( " & i & " ) de 10"
                    AvisoControlFE.lblPaso2.Refresh()
                    'AFIP suele demorar varios segundosint
                    'Aca esperar y reintentar hasta que retorne con la misma info asi se se gurar de que quedo todo Bien
                End If
                ' After the tenth mismatch the function returns False.
                If i >= 10 Then
                    CONSULTA_CAE_COMPROBANTE = False
                    Exit Function
                End If
            Loop

            CONSULTA_CAE_COMPROBANTE = True


        Catch
            ' Any conversion or service exception ends up here, so a non-numeric number or point
            ' of sale also gives False.
            AvisoFE.Dispose()
            CONSULTA_CAE_COMPROBANTE = False
        End Try

    End Function

    ''' <summary>
    ''' Asks AFIP to confirm that a voucher with this type, date, number, point of sale, total and
    ''' CAE exists, with up to ten tries 900 ms apart; it gives up early when the network is
    ''' unavailable.
    ''' </summary>
    Private Function CONSULTA_COMPROBANTE_AFIP() As Boolean

        Dim TIPO_COMP As String
        Dim i As Integer
        Dim TIPO_CMP As String

        If txtNroComprobante.Text = "" Then
            txtNroComprobante.Text = USR_SQL.MASCARA_CEROS("1", 8)
        End If


        TIPO_CMP = txtTC.Text.ToUpper & " " & txtLETRA.Text
        Select Case TIPO_CMP
            Case "FACTURA A"
                TIPO_COMP = "1"
            Case "NOTA DE DÉBITO A"
                TIPO_COMP = "2"
            Case "NOTA DE CRÉDITO A"
                TIPO_COMP = "3"
            Case "FACTURA B"
                TIPO_COMP = "6"
            Case "NOTA DE DÉBITO B"
                TIPO_COMP = "7"
            Case "NOTA DE CRÉDITO B"
                TIPO_COMP = "8"
            Case "FACTURA C"
                TIPO_COMP = "11"
            Case "NOTA DE DÉBITO C"
                TIPO_COMP = "12"
            Case "NOTA DE CRÉDITO C"
                TIPO_COMP = "13"
            Case "FACTURA M"
                TIPO_COMP = "51"
            Case "NOTA DE DÉBITO M"
                TIPO_COMP = "52"
            Case "NOTA DE CRÉDITO M"
                TIPO_COMP = "53"

                'FCE 

            Case "FCE FACTURA A"
                TIPO_COMP = "201"
            Case "FCE FACTURA B"
                TIPO_COMP = "206"
            Case "FCE FACTURA C"
                TIPO_COMP = "211"

            Case "FCE NOTA DE DÉBITO A"
                TIPO_COMP = "202"
            Case "FCE NOTA DE DÉBITO B"
                TIPO_COMP = "207"
            Case "FCE NOTA DE DÉBITO C"
                TIPO_COMP = "212"

            Case "FCE NOTA DE CRÉDITO A"
                TIPO_COMP = "203"
            Case "FCE NOTA DE CRÉDITO B"
                TIPO_COMP = "208"
            Case "FCE NOTA DE CRÉDITO C"
                TIPO_COMP = "213"

        End Select

        'Consulto el Cae 10 veces
        Try

            i = 0

            ' Progress is written to lblPaso3 of this window on each failed try.
            AvisoControlFE.Show()
            AvisoControlFE.Refresh()

            Do
                ' The total goes through Double before being sent as text, so its formatting
                ' follows the current culture rather than the text box.
                If CONFIRMAR_CMP_AFIP(TIPO_COMP, txtFechaComprobante.Text, CInt(txtNroComprobante.Text).ToString, CInt(CInt(txtNroTalonario.Text).ToString), CDbl(txtTotal.Text).ToString, feCAE) = True Then
                    Exit Do
                Else
                    i = i + 1

                    ' Network availability is checked only after a failed try, and when the
                    ' network is down the function returns False at once instead of waiting out
                    ' the remaining tries.
                    If My.Computer.Network.IsAvailable = False Then
                        AvisoControlFE.Dispose()
                        Return False
                    End If

                    AvisoControlFE.lblPaso3.Text = "Verificar integridad de datos intento ( " & i & " ) de 10"
                    AvisoControlFE.lblPaso3.Refresh()
                    'AFIP suele demorar varios segundosint
                    'Aca esperar y reintentar hasta que retorne con la misma info asi se se gurar de que quedo todo Bien
                    Threading.Thread.Sleep(900)

                End If

                If i >= 10 Then
                    CONSULTA_COMPROBANTE_AFIP = False
                    Exit Function
                End If

            Loop

            CONSULTA_COMPROBANTE_AFIP = True


        Catch
            AvisoControlFE.Dispose()
            CONSULTA_COMPROBANTE_AFIP = False
        End Try

    End Function

    ''' <summary>
    ''' Provider vouchers never refresh HayInternet, so it keeps its previous value for them.
    ''' </summary>
    Private Sub TimerINTERNET_Tick(sender As Object, e As System.EventArgs) Handles TimerINTERNET.Tick
        If EsProveedor = False Then
            HayInternet = My.Computer.Network.IsAvailable
        End If
    End Sub


    ''' <summary>
    ''' Scans the grid in row order and counts distinct nonzero rates. For example, rows of 21, 0
    ''' and 21 give a count of 1 and True, while 21 then 10.5 returns False on the second row.
    ''' </summary>
    Private Function CONTROL_IVAS() As Boolean
        ' Retorna TRUE si pasa la prueba de IVA UNICO (solo una tasa IVA o CERO por todo el comprobante)

        Dim ii As Integer
        Dim PORC As Double
        Dim cantIva As Integer
        ' -1 serves as "no rate seen yet", so the first nonzero rate always counts.
        Dim UltimoIva As Double = -1

        cantIva = 0
        PORC = 0
        'tasa Iva general y pasa por todos los renglones
        IvaUnico = -1

        For ii = 0 To (Me.GridViewITEMS.RowCount - 1)
            'menos 1 porque el primero renglon es cero

            If (Me.GridViewITEMS.GetRowCellDisplayText(ii, "PORC_IVA") = "") Then
                ' The first row with a blank rate ends the scan and returns True, leaving IvaUnico
                ' as the rate of the row before it; rows after it are not checked.
                PORC = IvaUnico
                If cantIva > 1 Then
                    Return False
                End If
                Return True
            Else
                ' The display text is converted to Double by implicit conversion, so a non-numeric
                ' value raises an exception.
                PORC = Me.GridViewITEMS.GetRowCellDisplayText(ii, "PORC_IVA")
            End If


            ' A zero-rate row sets the current rate but keeps the count and the last nonzero rate,
            ' so a later different nonzero rate still counts as a second rate.
            If PORC <> 0 Then ' evitar el anualeve
                IvaUnico = PORC
                If UltimoIva <> PORC Then
                    UltimoIva = PORC
                    cantIva = cantIva + 1

                    If cantIva > 1 Then
                        Return False
                    End If

                    IvaUnico = PORC
                End If
            Else
                IvaUnico = PORC

            End If

        Next

        ' The check after the loop applies when no blank row ended the scan early.
        If cantIva > 1 Then
            Return False
        End If

        Return True

    End Function
End Class
