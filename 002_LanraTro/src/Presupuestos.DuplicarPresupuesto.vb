Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports System.IO


Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Funciones"

#Region "Duplicar"

    ''' <summary>
    ''' Sets a cell the way a user would: the row and column are focused, the in-place editor is
    ''' opened, the value goes through the editor, and CloseEditor posts it back to the row.
    ''' </summary>
    Private Sub SetEditorValue(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal value As Object)
        view.FocusedRowHandle = rowHandle
        view.FocusedColumn = column
        view.ShowEditor()
        view.ActiveEditor.EditValue = value
        view.CloseEditor()
    End Sub

#Region "Duplicado"
    ''' <summary>
    ''' Duplicates the quote on screen in a fixed order: it picks a free number, gets the new
    ''' record's ID, writes the form's header values into that record, finds it again by its
    ''' reference, copies each grid line into it and then copies and renames the photo folder. It
    ''' returns False on any failure, and ErrorDuplicarFotos tells the caller whether that failure
    ''' came after the quote and its lines were already written.
    ''' </summary>
    Private Function DUPLICAR_PRESUPUESTO() As Boolean
        Dim pId As String
        Dim pSql As String

        ' Reset first, so a failure anywhere before the photo step is reported as a failure of the
        ' quote itself.
        ErrorDuplicarFotos = False
        Try
            '**************************************************************
            'Buscar un numerdo disponible para el nuevo numero de presupuesto
            '**************************************************************
            Dim sNumPre As String
            ' The search starts from DEVOLUCION_PROXIMO_PRESUPUESTO passed through MASCARA_CEROS
            ' with width 8.
            sNumPre = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_PRESUPUESTO, 8)
            ' While CONTROL_NUM rejects the candidate, it is turned back into an integer,
            ' increased by one and passed through MASCARA_CEROS again, so "00000123" is followed
            ' by the same treatment of 124.
            Do Until CONTROL_NUM("PRE", sNumPre)
                sNumPre = USR_SQL.MASCARA_CEROS(CInt(sNumPre) + 1, 8)
            Loop

            '**************************************************************
            'Generar ID del duplicado
            '**************************************************************
            pId = CStr(GENERAR_ID_DUPLICADO(sNumPre))
            Dim sRef As String = ""


            Dim TAL_PRE As String
            ' The talonario in the new reference comes from the TAL_PRE key, while TALONARIO and
            ' CONTROL below use the talonario shown on the form.
            TAL_PRE = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_PRE", "N")), 4)

            ' sRef is the key for the rest of the method: the new record is found again by
            ' REFERENCIA, and it also names the photo folder and every renamed photo.
            sRef = "PRC-X-" & TAL_PRE & "-" & sNumPre

            '**************************************************************
            'Proceso Numero de Presupuestos
            '**************************************************************
            Dim sNuevoNumPre As String = sNumPre
            ' sNumPre is reused for the CONTROL text with the on-screen talonario, and
            ' sNuevoNumPre keeps the bare number for NRO.
            sNumPre = "PRCLI-X-" & txtNroTalonario.Text & "-" & sNumPre

            ' One UPDATE on record pId is built from the current form controls, not from the
            ' source row in the database, which is why the button handler saves the form with
            ' ACTUALIZAR_REGISTRO before calling this method.
            pSql = "update [PRE] SET "

            Dim oFuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales

            ' The quote date is the server's date, not the local clock.
            pSql = pSql & "[FECHA]='" & SIS_FuncionesGenerales.FORMATO_FECHA(oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
            pSql = pSql & "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue & ","
            ' The voucher type is the one whose DESCRIPCION is "Presupuesto".
            pSql = pSql & "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Presupuesto", True) & ","
            pSql = pSql & "[LETRA]='" & "X" & "',"
            pSql = pSql & "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","
            pSql = pSql & "[NRO]=" & CInt(sNuevoNumPre) & ","
            pSql = pSql & "[ID_MONEDA]=" & GridLookUpEditMONEDAS.EditValue & ","
            pSql = pSql & "[COT_MONEDA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtCotMoneda.Text) & ","
            pSql = pSql & "[COT_FECHA]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaCot.Text) & "',"
            ' The source reference is appended to the observations, so "Cambio" on talonario 0001,
            ' number 00000045 becomes "Cambio / Según PRC-X-0001-00000045"; single quotes are
            ' doubled for the SQL literal.
            pSql = pSql & "[OBSERVACIONES]='" & Replace(txtObservaciones.Text & " / Según " & "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "'", "''") & "',"
            pSql = pSql & "[ID_TI]=" & GridLookUpEditIVA.EditValue & ","
            pSql = pSql & "[SUBTOTAL]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Subtotal) & ","
            pSql = pSql & "[DESCUENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtBonificacion.Text)) & ","
            pSql = pSql & "[EXENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtExento.Text)) & ","
            pSql = pSql & "[GRAVADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtGravado.Text)) & ","
            pSql = pSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","

            Dim dIVA As Double = 0
            Dim mIVA27 As Double = 0
            Dim mIVa105 As Double = 0
            ' The whole IVA amount goes to the one column that matches the selected rate's text;
            ' "10,5" is matched with a decimal comma. Any other text adds none of the three IVA
            ' columns to the statement.
            Select Case GridLookUpEditIVA.Text
                Case "21"
                    pSql = pSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                    pSql = pSql & "[IVA27]=0" & ","
                    pSql = pSql & "[IVA105]=0" & ","
                Case "27"
                    pSql = pSql & "[IVA21]=0" & ","
                    pSql = pSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                    pSql = pSql & "[IVA105]=0" & ","
                Case "10,5"
                    pSql = pSql & "[IVA21]=0" & ","
                    pSql = pSql & "[IVA27]=0" & ","
                    pSql = pSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text)) & ","
                Case "0"
                    pSql = pSql & "[IVA21]=0" & ","
                    pSql = pSql & "[IVA27]=0" & ","
                    pSql = pSql & "[IVA105]=0" & ","
            End Select

            pSql = pSql & "[PER_IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIVA.Text)) & ","
            pSql = pSql & "[PER_IB]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIB.Text)) & ","

            pSql = pSql & "[PER_IB_PCIA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIBPROV.Text)) & ","

            pSql = pSql & "[IMP_INT]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtII.Text)) & ","
            pSql = pSql & "[TOTAL]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtTotal.Text)) & ","

            ' The due date is D_PRE days after the server date, so with D_PRE set to 15 it falls
            ' 15 days after the quote date.
            Dim iDiasVenc As Integer = CInt(USR_SQL.PARAMETRO_SISTEMA("D_PRE"))
            Dim dFechaVenc As Date = DateAdd(DateInterval.Day, iDiasVenc, oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False))

            pSql = pSql & "[FECHA_VENC]='" & SIS_FuncionesGenerales.FORMATO_FECHA(dFechaVenc) & "',"
            pSql = pSql & "[CONTROL]='" & sNumPre & "',"
            pSql = pSql & "[REFERENCIA]='" & sRef & "',"

            ' Check boxes are stored as 1 or 0.
            If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                pSql = pSql & "[DESC_PORC_B]=1,"
            Else
                pSql = pSql & "[DESC_PORC_B]=0,"
            End If

            ' The concept and supplier flags are always written as 0.
            pSql = pSql & "[CONCEPTO_B]=0,"
            pSql = pSql & "[PROVEEDOR_B]=0,"
            pSql = pSql & "[ID_VEHICULO]=" & GridLookUpEditVEHICULOS.EditValue & ","
            If txtTieneOR.CheckState = CheckState.Checked Then
                pSql = pSql & "[TIENE_OR_B]=1,"
            Else
                pSql = pSql & "[TIENE_OR_B]=0,"
            End If


            pSql = pSql & "[ID_CAUSA]=" & GridLookUpEditCAUSAS.EditValue & ","
            pSql = pSql & "[ID_SEGURO]=" & GridLookUpEditSEGUROS.EditValue & ","
            pSql = pSql & "[ID_USUARIO]=" & GridLookUpEditUSUARIOS.EditValue & ","
            pSql = pSql & "[NRO_PAÑOS]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtNroPaños.Text)) & ","

            pSql = pSql & "[REP_DESC]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPorcR.Text)) & ","
            pSql = pSql & "[REP_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubR_Aust.Text)) & ","

            pSql = pSql & "[MO_DESC]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPorcC.Text)) & ","
            pSql = pSql & "[MO_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubC_Aust.Text)) & ","

            pSql = pSql & "[MEC_DESC]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPorcM.Text)) & ","
            pSql = pSql & "[MEC_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubM_Aust.Text)) & ","

            pSql = pSql & "[S_DESC]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPorcS.Text)) & ","
            pSql = pSql & "[S_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubS_Aust.Text)) & ","

            pSql = pSql & "[OTROS_DESC]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPorcO.Text)) & ","
            pSql = pSql & "[OTROS_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubO_Aust.Text)) & ","

            pSql = pSql & "[TOTAL_AJUSTADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtTotalAjustado.Text)) & ","

            pSql = pSql & "[TOTAL_M]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubM.Text)) & ","
            pSql = pSql & "[TOTAL_C]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubC.Text)) & ","
            pSql = pSql & "[TOTAL_S]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubS.Text)) & ","
            pSql = pSql & "[TOTAL_R]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubR.Text)) & ","
            pSql = pSql & "[TOTAL_O]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtSubO.Text)) & ","

            ' TURNO_B follows whether btnEliminTurnos is visible.
            If btnEliminTurnos.Visible Then
                pSql = pSql & "[TURNO_B]=1,"
            Else
                pSql = pSql & "[TURNO_B]=0,"
            End If

            pSql = pSql & "[NRO_SINIESTRO]='" & Replace(txtNroSiniestro.Text.Trim(), "'", "''") & "',"
            ' The copy is always stored as not closed, whatever the state of the source quote.
            pSql = pSql & "[CERRADO_B]=0" & ","

            If txtRepuestosCargoSeguro.Checked Then
                pSql = pSql & "[REP_SEGURO_B]=1" & ","
            Else
                pSql = pSql & "[REP_SEGURO_B]=0" & ","
            End If

            pSql = pSql & "[KMS]=" & FORMATO_IMPORTE(CDbl(txtKMS.Text)) & ","
            pSql = pSql & "[DIAS_TALTEDEX]=" & FORMATO_IMPORTE(CDbl(txtDiasTaltedex.Text)) & ","
            pSql = pSql & "[PLAZO_ENTREGA]=" & FORMATO_IMPORTE(CDbl(txtPlazoEntrega.Text)) & ","

            ' This is the last assignment, so it carries no trailing comma before the WHERE; the
            ' state is the one whose EP is "N/A".
            pSql = pSql & "[ID_EP]=" & USR_SQL.DEVOLUCION_PRIMARIA("ESTADOS PRE", "EP", "ID_EP", "N/A", True)
            pSql = pSql & " where ID_PRE=" & pId
            ' A failed header update returns before any line is copied, with ErrorDuplicarFotos
            ' still False.
            If Not EJECUTAR_SQL(pSql) Then
                Return False
            End If

            '**************************************************************
            'SELECCIONO EL DUPLICADO PARA OBTENER EL ID
            '**************************************************************
            Dim IdDuplicado As Integer
            ' The new ID is looked up by REFERENCIA, so that reference must match the duplicate's
            ' record alone.
            IdDuplicado = USR_SQL.DEVOLUCION_PRIMARIA("PRE", "REFERENCIA", "ID_PRE", sRef, True)

            '**************************************************************
            'PROCESO ITEMS
            '**************************************************************

            Dim irow As Integer
            'RECORRO LOS ITEMS PARA DARLE DE ALTA
            'TENGO QUE VER SI HAY FILA EN BLANCO AL FINAL, DEBO PROGRAMAS 2
            Dim cERRADO As Integer = 2
            ' When the closed or annulled marker is visible the loop covers one more row, up to
            ' RowCount - 1 instead of RowCount - 2.
            If txtCerrado.Visible Or txtAnulada.Visible Then
                cERRADO = 1
            End If

            ' With five rows counted, irow runs from 0 to 3 by default and from 0 to 4 when
            ' cERRADO is 1.
            For irow = 0 To GridViewITEMS.RowCount - cERRADO
                Try
                    Dim sFUERA As String
                    Dim nFUERA As Integer

                    ' FUERA_B is read from the stored line with this row's ID_IC, not from the
                    ' grid cell. After upper-casing, only "FALSE" or "FALSO" give 0; any other
                    ' text gives 1.
                    sFUERA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_IC,FUERA_B from [PRE ITEMS] where ID_IC=" & GridViewITEMS.GetRowCellDisplayText(irow, "ID_IC").ToString, "FUERA_B").ToUpper
                    If sFUERA = "FALSE" Or sFUERA = "FALSO" Then
                        nFUERA = 0
                    Else
                        nFUERA = 1
                    End If

                    ' Each copy is inserted under IdDuplicado with the grid's amounts, ID_PH set
                    ' to 0 and the FUERA_B value read above.
                    pSql = "insert into [PRE ITEMS] " & _
                    "(ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) " & _
                    "values " & _
                    "(" & IdDuplicado & "," & _
                    CDbl(GridViewITEMS.GetRowCellValue(irow, "ID_ARTICULO")) & ",'" & _
                    Replace(Convert.ToString(GridViewITEMS.GetRowCellValue(irow, "DESCRIPCION")), "'", "''") & "'," & _
                    SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(irow, "PUNIT"))) & "," & _
                    SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(irow, "CANTIDAD"))) & "," & _
                    SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(irow, "PORC_IVA"))) & "," & _
                    SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(irow, "IVA"))) & "," & _
                    SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(irow, "TOTAL"))) & ",0" & "," & nFUERA & "," & _
                    CDbl(GridViewITEMS.GetRowCellValue(irow, "ID_ACCION")) & ")"

                    ' If one line fails, every line already copied and the duplicate header are
                    ' deleted, so no half-built copy is left behind.
                    If Not EJECUTAR_SQL(pSql) Then
                        USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [PRE ITEMS] where ID_PRE=@p0", IdDuplicado)
                        USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [PRE] where ID_PRE=@p0", IdDuplicado)
                        Return False
                    End If

                Catch ex As Exception
                    ' The error is shown, and then the same removal of lines and header is done as
                    ' for a failed insert.
                    MsgBox(Err.Description)
                    USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [PRE ITEMS] where ID_PRE=@p0", IdDuplicado)
                    USR_SQL.EJECUTAR_SQL_PARAMETROS("delete from [PRE] where ID_PRE=@p0", IdDuplicado)
                    Return False
                End Try
            Next

            ' The budget and its items are duplicated: from here on a failure is in the photos' copy.
            ErrorDuplicarFotos = True


            ' The target photo folder is created when missing, and the loop keeps creating it and
            ' waiting 150 ms until it exists.
            If Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef) Then
            Else

                Do Until Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef)
                    Directory.CreateDirectory(USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef)
                    System.Threading.Thread.Sleep(150)
                Loop
            End If

            ' The source quote's folder, named by its own PRC reference, is copied into the new
            ' folder, and files already there are overwritten.
            My.Computer.FileSystem.CopyDirectory(USR_VariablesGlobalesProyecto.PathIMGFOTOS & "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef, True)
            System.Threading.Thread.Sleep(150)

            For Each Archivo As String In My.Computer.FileSystem.GetFiles(USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef)
                ' The split is done on the full path, so element 0 is everything before the first
                ' dot anywhere in that path.
                Dim nombrefotoarray() As String = Archivo.Split(".")
                Dim nombrefoto As String

                ' The last three characters before that dot are kept, so a file ending "-02.jpg"
                ' becomes sRef & "-02.jpg", for example "PRC-X-0002-00000046-02.jpg".
                nombrefoto = sRef & Mid(nombrefotoarray(0), Len(nombrefotoarray(0)) - 2, 3) & ".jpg"
                My.Computer.FileSystem.RenameFile(Archivo, nombrefoto)

                ' The photo index is the two characters just before ".jpg": in "...-02.jpg" that
                ' is "02", passed on as 2.
                INGRESAR_FOTO_PROPIEDAD_DUPLICADO(sRef, USR_VariablesGlobalesProyecto.PathIMGFOTOS & sRef & "\" & nombrefoto, nombrefoto, CInt(Mid(nombrefoto, Len(nombrefoto) - 5, 2)), "")

            Next
            ' Cleared only after every photo has been renamed and registered.
            ErrorDuplicarFotos = False

            ' When the user goes to the copy, the pending grid edit is cancelled, the change flags
            ' are cleared, IdPreDuplicado is set to the new ID and mbCerrar is set before GUARDAR
            ' is called; otherwise mbCerrar is False.
            If DevExpress.XtraEditors.XtraMessageBox.Show("Desea ir al presupuesto duplicado ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                GridViewITEMS.CancelUpdateCurrentRow()

                m_cambios = False
                m_confirmar = False
                m_guardar = False

                USR_VariablesGlobalesProyecto.IdPreDuplicado = IdDuplicado

                mbCerrar = True

                GUARDAR()

                Return True

            Else
                mbCerrar = False
            End If

            oFuncionesGenerales = Nothing

            Return True

        Catch ex As Exception

            ' Any exception returns False with ErrorDuplicarFotos unchanged, so a throw during the
            ' photo step is reported as a photo error while the quote and its lines stay in the
            ' database.
            Return False

        End Try

    End Function

#End Region

#End Region

#End Region


#Region "Sub"
    ''' <summary>
    ''' After confirmation the form is saved first, and the duplicate is made only when that save
    ''' succeeds. On failure the message depends on ErrorDuplicarFotos; on success the event is
    ''' logged against the source quote's reference.
    ''' </summary>
    Private Sub btnDuplPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDuplPre.Click
        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea generar un duplicado del presupuesto actual ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If ACTUALIZAR_REGISTRO() Then

                If Not DUPLICAR_PRESUPUESTO() Then
                    If ErrorDuplicarFotos Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("El presupuesto se duplicó pero hubo errores al duplicar las FOTOS del presupuesto original, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores al duplicar el presupuesto, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Duplicar Presupuesto")

                End If

            End If

        End If


    End Sub

    Private Sub btnVerFacturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFacturas.Click

        ' The button is only reachable once the quote is loaded or saved, when IdNexoItemLocal is
        ' the ID_PRE of the quote on screen.
        USR_VariablesGlobalesProyecto.IdPreFacturas = IdNexoItemLocal

        ' The form is disposed after the dialog closes, so the next use of PresupuestoFacturas
        ' gets a new default instance.
        PresupuestoFacturas.ShowDialog()
        PresupuestoFacturas.Dispose()

    End Sub

    ''' <summary>
    ''' Insert calls LLAMAR_FILTRO even while a cell editor has the keyboard, and only when the
    ''' items grid is editable.
    ''' </summary>
    Private Sub GridControlITEMS_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.EditorKeyDown
        If Not GridViewITEMS.Editable Then Exit Sub
        Select Case (e.KeyValue)
            Case Is = Keys.Insert
                LLAMAR_FILTRO()
        End Select
    End Sub

    ''' <summary>
    ''' This covers Insert when the grid itself has focus, with the same editable check as the
    ''' editor handler above.
    ''' </summary>
    Private Sub GridControlITEMS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlITEMS.KeyDown
        If Not GridViewITEMS.Editable Then Exit Sub
        Select Case (e.KeyValue)
            Case Is = Keys.Insert
                LLAMAR_FILTRO()
        End Select
    End Sub

#End Region

End Class
