' Shows one entity's current account in a DevExpress grid, loaded from [VISTA CTACTE] for
' g_IDENTIDAD into the module-level table tbl. CreateDataTable builds tbl's columns from Campos,
' then fills it row by row through CreateRow, which replaces the amounts, references and concepts
' of advance, receipt and payment-order rows with values from further queries. Two labels show
' balances: a general one from DEVOLVER_SALDO_ACTUAL and a running one up to the focused row. A
' custom row filter hides rows through EXISTE_REFERENCIA. A double-click opens the document form
' chosen by the reference prefix. Printing copies the grid rows with a running balance into [RPT
' CTACTE] for the current user and opens the report.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class CtaCte

  ''' <summary>
  ''' Column names in positional order. The index of each name here must match the index of the tbl
  ''' column and of every value in the arrays CreateRow returns, since rows are added by position.
  ''' For example, Campos(5) is DEBE, Campos(7) is REFERENCIA and Campos(16) is PAGO_CONTADO_B.
  ''' </summary>
  Private Campos() As String
  ''' <summary>
  ''' One table serves the whole form. It is the grid's data source, it is refilled in place by
  ''' CreateDataTable, and EXISTE_REFERENCIA scans it. A refresh clears its rows instead of
  ''' replacing it, so the grid binding is never reset.
  ''' </summary>
  Dim tbl As New DataTable("CtaCte")

  Private m_cancelar As Boolean = False

  Private Sub CtaCte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
  End Sub

  ''' <summary>
  ''' Every close attempt made by the user is cancelled unless it comes through CERRAR, so the
  ''' window's close box does nothing.
  ''' </summary>
  Private Sub CtaCte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Closes that the user did not start, such as an application exit or a Windows shutdown,
    ' always pass, whatever m_cancelar holds.
    If m_cancelar OrElse e.CloseReason <> CloseReason.UserClosing Then
      Return
    End If
    e.Cancel = True
  End Sub

  Private Sub CtaCte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.Escape
      ' F12 closes the form the same way as the "(F12) Salir" button.
      Case Keys.F12 : Call Me.CERRAR()
    End Select
  End Sub

  Private Sub CtaCte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Campos must be filled before CreateDataTable(False) runs, because that call names every
    ' column from it.
    Campos = CreateCampos()
    'CARGO EL NOMBRE DE LA ENTIDAD
    Me.lblEntidad.Text = " Cuenta Corriente de [ " & g_CUIT & " ] " + msRazonSocial.ToUpper
    '======================================================================
    'CARGO FECHAS
    '======================================================================
    Me.txtDesde.DateTime = "01/01/2005"

    Dim x As New KRN_FuncionesGenerales.FuncionesGenerales
    ' The end date comes from DEVOLVER_FECHA_SERVER(False) passed through FORMATO_FECHA. The
    ' helper instance is used for this single call only.
    Me.txtHasta.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(x.DEVOLVER_FECHA_SERVER(False))
    x = Nothing

    '======================================================================

    Me.GridControlCTACTE.DataSource = CreateDataTable(False)

    ' The running-balance label starts at zero. ACTUALIZAR_SALDO_POSICIONADO leaves it untouched
    ' while no row is focused, for example when tbl is empty.
    Me.lblDetalleCtaCtePosicion.Text = "$ 0,00"

    ' The general balance is computed here only, at load. Later reloads of tbl do not refresh it.
    ACTUALIZAR_SALDO()
    ACTUALIZAR_SALDO_POSICIONADO()

    ' CreateDataTable(False) above loads rows only if the radio group already had index 1.
    ' Otherwise this assignment changes the index, which raises SelectedIndexChanged and fills tbl
    ' through CreateDataTable(True).
    Me.RadioGroupRESUMEN.SelectedIndex = 1

    Me.GridViewCTACTE.Focus()
    ' Focusing the last row raises FocusedRowChanged, so the running-balance label opens showing
    ' the balance over every row.
    Me.GridViewCTACTE.MoveLast()

  End Sub

  ''' <summary>
  ''' Returns the 17 column names as a String array typed as Object(). It can be stored in Campos
  ''' because the array's real element type is String.
  ''' </summary>
  Public Function CreateCampos() As Object()
    Return New String() {"ID_CTACTE", "NRO_CUIT", "FECHA_PAGO", "FECHA_VENCIMIENTO", "CONCEPTO", "DEBE", "HABER", "REFERENCIA", "CONTROL", "PROVEEDOR_B", "ID_ENTIDAD", "REF_CTACTE", "SALDADO_B", "NOMBRE", "FECHA_COMPROBANTE", "REF_CTACTE2", "PAGO_CONTADO_B"}
  End Function

  ''' <summary>
  ''' Called with False only once, from Load: it adds the columns, and adding them a second time
  ''' would throw a duplicate column name error. With True it only clears the rows. Either way the
  ''' same tbl object is returned, and it is filled only while the detailed option (index 1) is
  ''' selected.
  ''' </summary>
  Public Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
    'DATATABLE PARA MANEJAR LOS DATOS DE LA GRILLA
    If Refrescar = False Then
      '============================================================================
      '///////////////////////INICAR EL DATA TABLE
      '============================================================================
      '1)
      'Adding DataColumns to DataTable
      tbl.Columns.Add(Campos(0), GetType(Integer))
      tbl.Columns.Add(Campos(1), GetType(String))
      tbl.Columns.Add(Campos(2), GetType(DateTime))
      tbl.Columns.Add(Campos(3), GetType(DateTime))
      tbl.Columns.Add(Campos(4), GetType(String))
      tbl.Columns.Add(Campos(5), GetType(Double))
      tbl.Columns.Add(Campos(6), GetType(Double))
      tbl.Columns.Add(Campos(7), GetType(String))
      tbl.Columns.Add(Campos(8), GetType(String))
      tbl.Columns.Add(Campos(9), GetType(Boolean))
      tbl.Columns.Add(Campos(10), GetType(Integer))
      tbl.Columns.Add(Campos(11), GetType(String))
      tbl.Columns.Add(Campos(12), GetType(Boolean))
      tbl.Columns.Add(Campos(13), GetType(String))
      tbl.Columns.Add(Campos(14), GetType(DateTime))
      tbl.Columns.Add(Campos(15), GetType(String))
      tbl.Columns.Add(Campos(16), GetType(Boolean))
      ' OPERACION is not in Campos. CreateRow returns 17 values, so this 18th column is left empty
      ' when the row is added, and the loop below fills it.
      tbl.Columns.Add("OPERACION", GetType(String))

    Else
      tbl.Clear()
    End If

    ' With any other index, tbl stays empty: it was just created, or it was cleared above.
    If Me.RadioGroupRESUMEN.SelectedIndex = 1 Then
      '==================
      'CTACTE DETALLADA
      '==================
      Dim sSQL As String = "Select * from [VISTA CTACTE] where ID_ENTIDAD=@ID_ENTIDAD ORDER BY FECHA_COMPROBANTE,ID_CTACTE"
      ' The ORDER BY on FECHA_COMPROBANTE then ID_CTACTE gives the date order that the running
      ' balances and SALDO_INICIAL_DESDE_GRILLA accumulate in.
      Dim cnnSQL As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
      Dim daSQL As New SqlClient.SqlDataAdapter(sSQL, cnnSQL)
      daSQL.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", g_IDENTIDAD)
      Dim dtsSQL As New DataSet("consulta")
      Try
        Try
          ' A failed open is reported. The state check below then skips the fill, and the grid
          ' stays empty.
          cnnSQL.Open()
        Catch sql As Exception
          PROCESAR_ERROR("CreateDataTable", Err.Number, sql.Message, True, False)
        End Try
        If cnnSQL.State = ConnectionState.Open Then
          Try
            daSQL.Fill(dtsSQL, "consulta")
            ' The connection is closed only after a successful Fill. On a Fill error, Dispose
            ' below still closes it, because disposing a SqlConnection closes it.
            cnnSQL.Close()

            Dim fila As Integer
            For fila = 0 To dtsSQL.Tables("consulta").Rows.Count - 1
              ' The index fila addresses both the source row and the row just added to tbl. This
              ' holds only because tbl starts with no rows. An exception in CreateRow, such as a
              ' null CONCEPTO, ends the loop, and the rows after it are not loaded.
              tbl.Rows.Add(CreateRow(dtsSQL.Tables("consulta").Rows(fila)))

              ' This reads DEBE after CreateRow has rewritten it. An advance row whose value was
              ' moved into DEBE is therefore marked "D". For example, DEBE 150 gives "D", and DEBE
              ' 0 with HABER 150 gives "A". A null DEBE makes CDbl throw, which ends the loop.
              If CDbl(tbl.Rows(fila).Item("DEBE")) <> 0 Then
                tbl.Rows(fila).Item("OPERACION") = "D"
              Else
                tbl.Rows(fila).Item("OPERACION") = "A"
              End If
            Next
          Catch r As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, r.Message, True, False)
          End Try
        End If
        dtsSQL.Dispose()
        daSQL.Dispose()
        cnnSQL.Dispose()
      Catch ex As Exception
        PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
        Err.Clear()
      End Try

    End If
    Return tbl
  End Function

  ''' <summary>
  ''' Doubles every apostrophe so that the value can sit inside a quoted SQL literal; for example,
  ''' a'b becomes a''b. Convert.ToString returns an empty string for both Nothing and DBNull.
  ''' </summary>
  Private Function TEXTO_SQL(ByVal Valor As Object) As String
    Return Convert.ToString(Valor).Replace("'", "''")
  End Function

  Private Sub ACTUALIZAR_SALDO()
    Dim dSaldoGeneral As Double
    'SALDO GENERAL
    dSaldoGeneral = DEVOLVER_SALDO_ACTUAL(g_IDENTIDAD, "")
    Me.lblDetalleCtaCte.Text = "$ " & Format(dSaldoGeneral, "n2")
    ' A negative balance paints the label green (155,187,89). Zero or a positive balance paints it
    ' red (192,80,77).
    If dSaldoGeneral < 0 Then
      Me.lblDetalleCtaCte.BackColor = System.Drawing.Color.FromArgb(155, 187, 89)
    Else
      Me.lblDetalleCtaCte.BackColor = System.Drawing.Color.FromArgb(192, 80, 77)
    End If
  End Sub

  Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCTACTE.RowStyle
    Dim view As GridView = CType(sender, GridView)
    ' Negative handles belong to group rows and other non-data rows, so they keep the default
    ' style.
    If e.RowHandle < 0 Then
      Exit Sub
    End If
    ' The focused row's yellow takes priority, so a focused cash row is not shaded blue.
    If e.RowHandle = Me.GridViewCTACTE.FocusedRowHandle Then
      e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFE7A1")
      e.Appearance.BackColor2 = System.Drawing.ColorTranslator.FromHtml("#FFE7A1")
      Exit Sub
    End If
    If IsNothing(view.Columns.Item("PAGO_CONTADO_B")) Then
      Exit Sub
    End If
    '====================================================================
    '   SOMBREA LOS PAGOS CONTADO
    '====================================================================
    Dim sel As String = view.GetRowCellDisplayText(e.RowHandle, view.Columns.Item("PAGO_CONTADO_B"))
    ' The displayed text of the boolean cell is compared, not its value. Both the English and the
    ' Spanish text for a checked box are therefore accepted.
    If (sel = "Checked") Or (sel = "Checkeado") Then
      e.Appearance.BackColor = System.Drawing.ColorTranslator.FromHtml("#9CB6E7")
      e.Appearance.BackColor2 = System.Drawing.ColorTranslator.FromHtml("#9CB6E7")
    End If
  End Sub

  ''' <summary>
  ''' The hit test checks that the double-click landed on a row and not on a header or empty space;
  ''' the data itself is then read from the focused row. The checks run in this order, and the first
  ''' prefix that matches decides: ATC, then "RC-X-" in REF_CTACTE2, then the comprobante prefixes,
  ''' RC/SP, OP/NP, and ACC/ADC. A reference matching none of them does nothing.
  ''' </summary>
  Private Sub GridControlCTACTE_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlCTACTE.DoubleClick
    With GridViewCTACTE
      Dim pt As Point = .GridControl.PointToClient(Control.MousePosition)
      Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
      info = .CalcHitInfo(pt)
      If info.RowHandle < 0 Then
        Exit Sub
      End If
      'EXCLUYO LAS LINEAS DEL GRUPO
      If .IsGroupRow(GridViewCTACTE.FocusedRowHandle) Then
        Exit Sub
      End If
      If Me.GridViewCTACTE.FocusedRowHandle < 0 Then Exit Sub

      Dim sConcepto As String = .GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "CONCEPTO")
      ' REF_CTACTE2 and REF_CTACTE are read as "" when null. CONCEPTO is assumed to be non-null
      ' here.
      Dim sReferencia As String = Convert.ToString(.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE"))

      Dim sReferencia2 As String
      If IsDBNull(.GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE2")) Then
        sReferencia2 = ""
      Else
        sReferencia2 = .GetRowCellValue(GridViewCTACTE.FocusedRowHandle, "REF_CTACTE2")
      End If

      ' mbModoConsulta is reset on every double-click, and only the ATC branch sets it True.
      ' ModoAddSimple, IdRegistroActual and TipoMovimiento are all set before the matching form is
      ' shown.
      mbModoConsulta = False

      If sReferencia.StartsWith("ATC") Then 'CAMBIO DE CLIENTE DESDE CTACTE
        mbModoConsulta = True
        ModoAddSimple = False
        IdRegistroActual = DEVOLUCION_PRIMARIA("CC", "REFERENCIA", "ID_CP", sReferencia, True)
        Exit Sub
      End If

      ' REF_CTACTE2 is tested before any prefix of REF_CTACTE. A row whose REF_CTACTE also starts
      ' with RC therefore reaches Recibos through this branch, using the REF_CTACTE2 reference.
      If sReferencia2.StartsWith("RC-X-") Then 'RECIBO DE AJUSTE DE SALDO
        ModoAddSimple = False
        IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", sReferencia2, True)
        Recibos.ShowDialog()
        Recibos.Dispose()


        Exit Sub
      End If

      ' There are 16 prefixes, all resolved in the CP table. For advance rows, REF_CTACTE holds
      ' the sREF that CreateRow chose, so such a row opens the document that sREF names.
      If sReferencia.StartsWith("FCP") Or sReferencia.StartsWith("NCP") Or sReferencia.StartsWith("NDP") Or sReferencia.StartsWith("NIC") _
      Or sReferencia.StartsWith("NIP") Or sReferencia.StartsWith("SC") Or sReferencia.StartsWith("CIP") Or sReferencia.StartsWith("DIP") _
      Or sReferencia.StartsWith("FCC") Or sReferencia.StartsWith("NCC") Or sReferencia.StartsWith("NDC") Or sReferencia.StartsWith("FCE") _
      Or sReferencia.StartsWith("NCE") Or sReferencia.StartsWith("NDE") Or sReferencia.StartsWith("CIC") Or sReferencia.StartsWith("DIC") Then 'CP
        Dim sSQL As String

        'GENERALEMNTE CUANDO SE TRATA DE UNA NC EN CONTADO BUSCA SUS SIMILARES PUEDEN SER FCC NCC NDC

        ModoAddSimple = False
        ' The lookup is restricted to the current entity, so the same REFERENCIA under another
        ' entity is not picked.
        sSQL = "Select ID_CP,ID_ENTIDAD,REFERENCIA from [CP] where ID_ENTIDAD=" & g_IDENTIDAD & " and REFERENCIA='" & TEXTO_SQL(sReferencia) & "'"

        IdRegistroActual = DEVOLUCION_PRIMARIA_SQL(sSQL, "ID_CP") 'CAMBIO IDENTIDAD FACTURAS CLIENTE
        Dim TipoDocumento As String = DEVOLUCION_PRIMARIA("CP", "ID_CP", "CONCEPTO_B", IdRegistroActual, False).ToUpper

        ' CONCEPTO_B of the CP row picks the form. After ToUpper, its text matches "FALSE" or
        ' "FALSO", whichever language the boolean is written in, and then ComprobantesItem opens.
        ' Any other value opens ComprobantesConcepto.
        If TipoDocumento = "FALSE" Or TipoDocumento = "FALSO" Then
          ComprobantesItem.ShowDialog()
          ComprobantesItem.Dispose()
          Exit Sub
        End If

        ComprobantesConcepto.ShowDialog()
        ComprobantesConcepto.Dispose()

        Exit Sub
      End If

      ' This is reached only when the ATC, "RC-X-" and comprobante tests above did not match.
      If sReferencia.StartsWith("RC") Or sReferencia.StartsWith("SP") Then 'RECIBOS DE PAGO
        ModoAddSimple = False
        IdRegistroActual = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "ID_REC", sReferencia, True)
        Recibos.ShowDialog()
        Recibos.Dispose()
        Exit Sub
      End If

      ' OP and NP references are both resolved in the OP table by REFERENCIA, and both open
      ' OrdenDePago.
      If sReferencia.StartsWith("OP") Or sReferencia.StartsWith("NP") Then 'ORDENES DE PAGO
        ModoAddSimple = False
        IdRegistroActual = DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "ID_OP", sReferencia, True)
        OrdenDePago.ShowDialog()
        OrdenDePago.Dispose()
        Exit Sub
      End If

      If sReferencia.StartsWith("ACC") Or sReferencia.StartsWith("ADC") Then
        If sConcepto.Contains("SAL-X-") Or sConcepto.Contains("ENT-X-") Then
          ' The stock reference is taken as the last 19 characters of CONCEPTO, so the concept
          ' must end with it. A concept shorter than 19 characters makes Substring throw.
          Dim STOCKREF As String = sConcepto.Substring(sConcepto.Length - 19, 19)
          ModoAddSimple = False
          IdRegistroActual = DEVOLUCION_PRIMARIA("CS", "REFERENCIA", "ID_CS", STOCKREF, True)
          ' A SAL prefix marks an outgoing movement ("S"); anything else is treated as incoming
          ' ("E").
          If STOCKREF.StartsWith("SAL") Then
            TipoMovimiento = "S"
          Else
            TipoMovimiento = "E"
          End If
          ComprobantesStock.ShowDialog()
          ComprobantesStock.Dispose()
          Exit Sub
        End If
      End If

    End With
  End Sub

  Private Sub lblEntidad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEntidad.MouseDown
    If e.Button = MouseButtons.Right Then
      If EnNegro = True Then
        EnNegro = False
        lblEntidad.BackColor = System.Drawing.Color.RoyalBlue
      Else
        EnNegro = True
        Me.lblEntidad.BackColor = System.Drawing.Color.Black
      End If
    End If

    ' The reload runs for every mouse button, not only the right one, so any click on the label
    ' refreshes tbl.
    CreateDataTable(True)

  End Sub

  Private Sub RadioGroupRESUMEN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupRESUMEN.SelectedIndexChanged
    ' Any index other than 1 leaves the grid empty, because CreateDataTable clears tbl and loads
    ' nothing.
    CreateDataTable(True)
  End Sub

  Private Sub GridViewCTACTE_CustomDrawGroupRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles GridViewCTACTE.CustomDrawGroupRow
    DrawGroupRow(e)
  End Sub

  ''' <summary>
  ''' Group rows are drawn in bold over the grid's own painting, so each group stands out from its
  ''' movements.
  ''' </summary>
  Private Sub DrawGroupRow(ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
    ' The bold font is built once, from the font of the first group row drawn, and then reused for
    ' every later group row.
    Static Negrita As Font
    If Negrita Is Nothing Then Negrita = New Font(e.Appearance.Font, FontStyle.Bold)
    e.Appearance.Font = Negrita
  End Sub

  Private Sub GridViewCTACTE_CustomColumnGroup(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs) Handles GridViewCTACTE.CustomColumnGroup

  End Sub

  Private Sub GridViewCTACTE_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewCTACTE.CustomColumnDisplayText
    If e.Column.FieldName = "REF_CTACTE" Then
    End If
  End Sub

  ''' <summary>
  ''' Turns one row of the view into 17 values in Campos order. The first three characters of
  ''' REFERENCIA choose the case: ANP and ANC advances, which are recomputed; RC- and OP- rows,
  ''' which take the document totals; and every other row, which is copied with at most a tag on its
  ''' concept. Because the return is positional, any new column must be added in every Return below.
  ''' </summary>
  Public Function CreateRow(ByVal dr As System.Data.DataRow) As Object()
    ' A null CONCEPTO cannot be converted to String here, so the row throws. The caller's loop
    ' then stops loading.
    Dim concepto As String = dr("CONCEPTO")
    Dim dHABER As Double = 0
    Dim dDEBE As Double = 0
    Dim dSaldoSobrante As Double
    Dim sREF As String
    Dim dSaldoAnticipoON As Double

    Select Case Mid(dr("REFERENCIA").ToString, 1, 3)
      Case "ANP" : 'ANTICIPOS PROVEEDOR
        If Mid(dr("CONTROL").ToString, 1, 3) = "ANP" Then
        End If

        ' An open supplier advance: CONTROL and REF_CTACTE both start with ANP, and SALDADO_B
        ' reads as false. The amount shown is recomputed from every CTACTE row linked to
        ' REF_CTACTE2, either through REF_CTACTE2 or through both REFERENCIA and REF_CTACTE.
        If Mid(dr("CONTROL").ToString, 1, 3) = "ANP" And Mid(dr("REF_CTACTE").ToString, 1, 3) = "ANP" And _
           dr("SALDADO_B").ToString.StartsWith("F") Then

          'DEBE HABER SALDO REF  IMPORTE CONCEPTO CLIENTE  REF2
          '                                  600
          '         600               0            ANP-X-999 (Anticipo disponible según recibo)
          '         0         -600        -600     OP-X-999 

          dSaldoAnticipoON = SUMAR_SQL("Select sum(DEBE) from [CTACTE] where REF_CTACTE2='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")

          dSaldoAnticipoON += SUMAR_SQL("Select sum(DEBE) from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "' and REF_CTACTE='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")

          dDEBE = SUMAR_SQL("Select sum(HABER) from [CTACTE] where REF_CTACTE2='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")
          dDEBE += SUMAR_SQL("Select sum(HABER) from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "' and REF_CTACTE='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")

          ' The net of the linked rows goes to the DEBE position, and HABER is 0. For example,
          ' linked DEBE totalling 600 and HABER totalling 200 show 400 in DEBE.
          dHABER = dSaldoAnticipoON - dDEBE : dSaldoSobrante = 0.0

          If dr("REF_CTACTE").ToString.StartsWith("OP-") Then
            sREF = dr("REF_CTACTE")
          Else
            sREF = dr("REF_CTACTE2")
          End If
          concepto = "(Anticipo " & dr("REFERENCIA") & " disponible según orden de pago.)"
        Else

          ' The advance counts as used when any CTACTE row has REFERENCIA equal to this row's
          ' REF_CTACTE2. Its DEBE is then shown as 0 and the concept names the amount and the
          ' document. Otherwise the row's own DEBE is kept.
          If CANTIDAD_REGISTROS("Select REF_CTACTE2 from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'") > 0 Then
            dHABER = 0 : concepto = "Anticipo de " & dr("DEBE") & " utilizado en la " & dr("REF_CTACTE2")
          Else
            dHABER = dr("DEBE")
          End If
          dSaldoSobrante = 0.0
          ' With no CONTROL, the reference is looked up in [VISTA OP-SALDOS] by concept, payment
          ' date, the DEBE amount and entity. With a CONTROL, the row is labelled "Anticipo
          ' directo", and ACTUALIZAR_SALDO_POSICIONADO leaves such rows out of the running
          ' balance.
          If dr("CONTROL").ToString = "" Then
            sREF = DEVOLUCION_PRIMARIA_SQL("Select CONTROL,DETALLE,FECHA_OP,SALDO,ID_PROVEEDOR FROM [VISTA OP-SALDOS] WHERE DETALLE='" &
                                              TEXTO_SQL(dr(Campos(4))) & "' AND FECHA_OP='" &
                                              dr(Campos(2)) & "' AND SALDO=" &
                                              FORMATO_IMPORTE(dr(Campos(5))) & " AND ID_PROVEEDOR=" &
                                              dr(Campos(10)), "CONTROL")
          Else
            sREF = dr("REF_CTACTE2")
            concepto = "Anticipo directo " & dr("CONTROL")
          End If
        End If
        ' This removal applies to the concept from every ANP path, including the texts built
        ' above.
        concepto = Replace(concepto, "zxx-", "")


        ' sREF fills the REFERENCIA, CONTROL and REF_CTACTE positions. The double-click handler
        ' and EXISTE_REFERENCIA therefore work with sREF, not with the stored ANP reference.
        Return New Object() {dr(Campos(0)), dr(Campos(1)), dr("FECHA_PAGO"), dr(Campos(3)), concepto,
                        dHABER, dSaldoSobrante, sREF, sREF, dr(Campos(9)), dr("ID_ENTIDAD"), sREF, dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16))}

      ' A client advance mirrors the ANP case with the sides swapped: the net goes to HABER and
      ' DEBE is 0.
      Case "ANC" : 'ANTICIPOS CLIENTE
        If Mid(dr("CONTROL").ToString, 1, 3) = "ANC" And Mid(dr("REF_CTACTE").ToString, 1, 3) = "ANC" And _
          dr("SALDADO_B").ToString.StartsWith("F") Then

          'DEBE HABER SALDO REF  IMPORTE CONCEPTO CLIENTE  REF2
          '                                  600
          '         600               0            ANC-X-999
          '         0         -600        0     RC-X-999 DE SISTEMA PERO SIN EL DETALLE
          '                                       ANC-X-999 esto es porque hay alguan aplicacion al RC en cuestion

          dDEBE = SUMAR_SQL("Select sum(DEBE) from [CTACTE] where REF_CTACTE2='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")
          dDEBE += SUMAR_SQL("Select sum(DEBE) from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "' and REF_CTACTE='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")

          dHABER = SUMAR_SQL("Select sum(HABER) from [CTACTE] where REF_CTACTE2='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")
          dHABER += SUMAR_SQL("Select sum(HABER) from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "' and REF_CTACTE='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'")

          ' For example, linked HABER totalling 600 and DEBE totalling 250 show 350 in HABER.
          dSaldoSobrante = dHABER - dDEBE : dHABER = 0

          If dr("REF_CTACTE").ToString.StartsWith("RC-") Then
            sREF = dr("REF_CTACTE")
          Else
            sREF = dr("REF_CTACTE2")
          End If
          concepto = "(Anticipo " & dr("REFERENCIA") & " disponible según recibo.)"
        Else
          ' Used advances show HABER 0 and a rewritten concept. Unused ones keep the row's own
          ' HABER in the HABER position.
          If CANTIDAD_REGISTROS("Select REF_CTACTE2 from [CTACTE] where REFERENCIA='" & TEXTO_SQL(dr("REF_CTACTE2")) & "'") > 0 Then
            dSaldoSobrante = 0 : concepto = "Anticipo de " & dr("HABER") & " utilizado en el " & dr("REF_CTACTE2")
          Else
            dSaldoSobrante = dr("HABER")
          End If
          dHABER = 0
          ' The lookup in [VISTA RECIBOS-SALDOS] matches concept, receipt date, the HABER amount
          ' and client id, and returns CONTROL.
          If dr("CONTROL").ToString = "" Then
            sREF = DEVOLUCION_PRIMARIA_SQL("Select CONTROL,DETALLE,FECHA_REC,SALDO,ID_CLIENTE FROM [VISTA RECIBOS-SALDOS] WHERE DETALLE='" &
                                          TEXTO_SQL(dr("CONCEPTO")) & "' AND FECHA_REC='" &
                                          dr("FECHA_PAGO") & "' AND SALDO=" &
                                          FORMATO_IMPORTE(dr("HABER")) & " AND ID_CLIENTE=" &
                                          dr("ID_ENTIDAD"), "CONTROL")
          Else
            sREF = dr("REF_CTACTE2")
            concepto = "Anticipo directo " & dr("CONTROL")
          End If
        End If
        Return New Object() {dr(Campos(0)), dr(Campos(1)), dr("FECHA_PAGO"), dr(Campos(3)), concepto,
                        dHABER, dSaldoSobrante, sREF, sREF, dr(Campos(9)), dr("ID_ENTIDAD"), sREF, dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16))}

      ' The row's own DEBE and HABER are replaced by the document total. An RC- row shows
      ' TOTAL_REC from RECIBOS as HABER, and an OP- row shows TOTAL_OP from OP as DEBE; the other
      ' side is 0 in both cases.
      Case "RC-", "OP-"
        If Mid(dr(Campos(7)).ToString, 1, 3) = "RC-" Then : dDEBE = 0 : dHABER = DEVOLUCION_PRIMARIA("RECIBOS", "REFERENCIA", "TOTAL_REC", dr(Campos(7)).ToString, True)
        Else : dDEBE = DEVOLUCION_PRIMARIA("OP", "REFERENCIA", "TOTAL_OP", dr(Campos(7)).ToString, True) : dHABER = 0
        End If
        Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), concepto,
                        dDEBE, dHABER, dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16))}
      Case Else

        ' Only rows whose PAGO_CONTADO_B text does not start with "F" get the tag. A null value
        ' reads as "" and so counts as cash. The tag is added only to FC, NC and ND references.
        If dr(Campos(16)).ToString.StartsWith("F") Then 'Si es contado filtrar Fac que hayan sido canceladas en ctaCte
        ElseIf dr(Campos(7)).ToString.StartsWith("FC") Or dr(Campos(7)).ToString.StartsWith("NC") Or dr(Campos(7)).ToString.StartsWith("ND") Then
          concepto += " [Contado]"
        End If

        Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), concepto,
                        dr(Campos(5)), dr(Campos(6)), dr(Campos(7)), dr(Campos(8)), dr(Campos(9)), dr(Campos(10)), dr(Campos(11)), dr(Campos(12)), dr(Campos(13)), dr(Campos(14)), dr(Campos(15)), dr(Campos(16))}
    End Select

  End Function

  ''' <summary>
  ''' Each row's visibility is decided only by EXISTE_REFERENCIA on its REFERENCIA. Setting Handled
  ''' replaces the grid's own filtering for that row.
  ''' </summary>
  Private Sub GridViewCTACTE_CustomRowFilter(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowFilterEventArgs) Handles GridViewCTACTE.CustomRowFilter
    Dim View As GridView = CType(sender, GridView)
    Dim dv As DataView = CType(View.DataSource, DataView)
    Dim Referencia As String = dv.Item(e.ListSourceRow)("REFERENCIA")
    e.Visible = Not (EXISTE_REFERENCIA(Referencia))
    e.Handled = True
  End Sub

  Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
    ' The button is matched by its caption text, so changing the caption without changing this
    ' Case stops the exit button from working.
    Dim ide As String = e.Button.Caption
    Select Case ide
      Case "(F12) Salir"
        Me.CERRAR()
    End Select
  End Sub

  ''' <summary>
  ''' This is the only place that sets m_cancelar, which FormClosing requires before it lets the
  ''' user close the form.
  ''' </summary>
  Private Sub CERRAR()
    m_cancelar = True
    Me.Close()
  End Sub

  Private Sub GridViewCTACTE_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCTACTE.FocusedRowChanged
    ACTUALIZAR_SALDO_POSICIONADO() 'CUANDO SE MUEVE LA GRILLA, SE MODIFICA EL SALDO POSICIONADO
  End Sub

  ''' <summary>
  ''' Sums DEBE − HABER from row 0, stopping at the first row dated after Hasta. The result is
  ''' therefore correct only while the rows stay in date order. For example, DEBE 1000, then HABER
  ''' 400, then DEBE 200 give 800.
  ''' </summary>
  Private Function SALDO_INICIAL_DESDE_GRILLA(ByVal Hasta As String) As Double
    ' Hasta arrives as text and CDate parses it again. The amounts are parsed from the displayed
    ' text of the cells, not from their values, and only rows in the grid's current order and
    ' filter are summed.
    SALDO_INICIAL_DESDE_GRILLA = 0

    For n = 0 To Me.GridViewCTACTE.RowCount - 1
      If (CDate(Me.GridViewCTACTE.GetRowCellDisplayText(n, "FECHA_COMPROBANTE").ToString) > CDate(Hasta)) Then Exit For
      SALDO_INICIAL_DESDE_GRILLA -= Me.GridViewCTACTE.GetRowCellDisplayText(n, "HABER").ToString
      SALDO_INICIAL_DESDE_GRILLA += Me.GridViewCTACTE.GetRowCellDisplayText(n, "DEBE").ToString
    Next
  End Function

  Private Sub btnIMPRIMIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMPRIMIR.Click
    Dim sAnioDesde As String, sAnioHasta As String, sDiaDesde, sDiaHasta, sMesDesde, sMesHasta As String
    Dim sRango As Object, sRangoSaldoInicial As String

    ' Both dates are required. Focus goes to the first one that is empty.
    If txtDesde.Text = "" Or txtHasta.Text = "" Then
      XtraMessageBox.Show("Ingrese la fecha que falta.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
      If txtDesde.Text = "" Then Me.txtDesde.Select() Else Me.txtHasta.Select()
      Exit Sub
    End If

    ' Equal dates are accepted, so a range of a single day is allowed.
    If CDate(txtDesde.Text) > CDate(txtHasta.Text) Then
      XtraMessageBox.Show("La fecha inicial no puede ser mayor que la fecha final.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
      Me.txtDesde.Select() : Exit Sub
    End If

    Dim sINSERT_SQL As String
    Dim sID_USUARIO As String = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
    ' The current user's rows from any earlier print are deleted first, so the report never mixes
    ' two runs. If the delete fails, nothing is printed.
    If Not EJECUTAR_SQL("Delete from [RPT CTACTE] where ID_USUARIO=" + sID_USUARIO) Then Exit Sub

    Dim Pos As Double
    Dim dDebe As Double = 0, dHaber As Double = 0

    Dim sNRO_CUIT As String = AbmEntidades.lblID.Text
    DEVOLUCION_DETALLE_ENTIDAD_CTACTE(sNRO_CUIT)

    ' The supplier and client branches differ only in the call that fills the entity details. The
    ' row loop and the INSERT are the same in both, so a change to one must be copied to the
    ' other.
    If EsProveedor Then
      DEVOLUCION_DETALLE_ENTIDAD_PROVEEDOR(sNRO_CUIT)
      Dim Pagocontado As String = ""
      Dim PAGO_CONTADO_B As Integer
      For Fila = 0 To Me.GridViewCTACTE.RowCount - 1
        ' A PAGO_CONTADO_B text that starts with "F", or an empty one, marks a row that is not
        ' cash. Any other value prefixes the concept with "[Contado] " and stores CONTADO_B as 1.
        If Me.GridViewCTACTE.GetRowCellValue(Fila, "PAGO_CONTADO_B").ToString.StartsWith("F") Or Me.GridViewCTACTE.GetRowCellValue(Fila, "PAGO_CONTADO_B").ToString = "" Then
          Pagocontado = "" : PAGO_CONTADO_B = 0
        Else
          Pagocontado = "[Contado] " : PAGO_CONTADO_B = 1
        End If

        dHaber = Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "HABER").ToString
        dDebe = Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "DEBE").ToString
        ' Pos is the running balance DEBE minus HABER over every grid row, whatever the date
        ' range. For example, DEBE 1000 followed by HABER 400 stores SALDO values of 1000 and then
        ' 600.
        Pos -= Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "HABER").ToString
        Pos += Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "DEBE").ToString

        ' The report's REFERENCIA column receives the REF_CTACTE text shown in the grid, which for
        ' advance rows is the sREF from CreateRow.
        sINSERT_SQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" + FORMATO_FECHA(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "FECHA_COMPROBANTE").ToString) +
                      "','" + FORMATO_FECHA(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "FECHA_VENCIMIENTO").ToString) +
                      "','" + TEXTO_SQL(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "REF_CTACTE").ToString) +
                      "','" + Pagocontado +
                      TEXTO_SQL(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "CONCEPTO").ToString) +
                      "'," + FORMATO_IMPORTE(dDebe) +
                      "," + FORMATO_IMPORTE(dHaber) +
                      "," + FORMATO_IMPORTE(Pos) + ",'" + TEXTO_SQL(mEntidad.NombreEntidad) +
                      "','" + TEXTO_SQL(mEntidad.Direccion) +
                      "','" + TEXTO_SQL(mEntidad.Localidad) +
                      "','" + TEXTO_SQL(mEntidad.CatIva) +
                      "','" + TEXTO_SQL(mEntidad.Cuit) +
                      "'," + sID_USUARIO +
                      "," + PAGO_CONTADO_B.ToString + ")"

          ' A failed insert ends the print. The rows already inserted stay in the table until the
          ' next print deletes them.
          If Not EJECUTAR_SQL(sINSERT_SQL) Then Exit Sub
        Next
    Else
        DEVOLUCION_DETALLE_ENTIDAD_CLIENTE(sNRO_CUIT)
        Dim Pagocontado As String = ""
        Dim PAGO_CONTADO_B As Integer
        For Fila = 0 To Me.GridViewCTACTE.RowCount - 1
          If Me.GridViewCTACTE.GetRowCellValue(Fila, "PAGO_CONTADO_B").ToString.StartsWith("F") Or Me.GridViewCTACTE.GetRowCellValue(Fila, "PAGO_CONTADO_B").ToString = "" Then
            Pagocontado = "" : PAGO_CONTADO_B = 0
          Else : Pagocontado = "[Contado] " : PAGO_CONTADO_B = 1
          End If

          dHaber = Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "HABER").ToString
          dDebe = Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "DEBE").ToString
          Pos -= Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "HABER").ToString
          Pos += Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "DEBE").ToString

          sINSERT_SQL = "insert into [RPT CTACTE] (FECHA_COMPROBANTE,FECHA_VENCIMIENTO,REFERENCIA,CONCEPTO,DEBE,HABER,SALDO,ENTIDAD,DIRECCION,LOCALIDAD,CAT_IVA,CUIT,ID_USUARIO,CONTADO_B) values ('" + FORMATO_FECHA(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "FECHA_COMPROBANTE").ToString) +
                        "','" + FORMATO_FECHA(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "FECHA_VENCIMIENTO").ToString) +
                        "','" + TEXTO_SQL(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "REF_CTACTE").ToString) +
                        "','" + Pagocontado +
                        TEXTO_SQL(Me.GridViewCTACTE.GetRowCellDisplayText(Fila, "CONCEPTO").ToString) +
                        "'," + FORMATO_IMPORTE(dDebe) +
                        "," + FORMATO_IMPORTE(dHaber) +
                        "," + FORMATO_IMPORTE(Pos) + ",'" + TEXTO_SQL(mEntidad.NombreEntidad) +
                        "','" + TEXTO_SQL(mEntidad.Direccion) +
                        "','" + TEXTO_SQL(mEntidad.Localidad) +
                        "','" + TEXTO_SQL(mEntidad.CatIva) +
                        "','" + TEXTO_SQL(mEntidad.Cuit) +
                        "'," + sID_USUARIO +
                        "," + PAGO_CONTADO_B.ToString + ")"

          If Not EJECUTAR_SQL(sINSERT_SQL) Then Exit Sub
        Next
    End If

    ' Printing is blocked while the report dialog is open, and re-enabled once ShowDialog returns.
    Me.btnIMPRIMIR.Enabled = False : Me.PANEL_FECHAS.Enabled = False
    sAnioDesde = CDate(txtDesde.Text).Year.ToString : sMesDesde = CDate(txtDesde.Text).Month.ToString : sDiaDesde = CDate(txtDesde.Text).Day.ToString
    sAnioHasta = CDate(txtHasta.Text).Year.ToString : sMesHasta = CDate(txtHasta.Text).Month.ToString : sDiaHasta = CDate(txtHasta.Text).Day.ToString

    ' Record-selection formula over FECHA_COMPROBANTE, inclusive at both ends, built from the
    ' year, month and day numbers of the two dates.
    sRango = "{RPT_CTACTE.FECHA_COMPROBANTE} in Date(" + sAnioDesde + "," + sMesDesde + "," + sDiaDesde + " ) to Date(" + sAnioHasta + "," + sMesHasta + "," + sDiaHasta + ") "

    Dim ENTIDAD As String = DEVOLUCION_PRIMARIA("ENTIDADES", "REFERENCIA", "ID_ENTIDAD", g_REFERENCIA, True)

    Me.Cursor = Cursors.WaitCursor

    ' The opening balance covers the rows up to the day before Desde. The rows inside the range
    ' then come from the report's date filter.
    sRangoSaldoInicial = SALDO_INICIAL_DESDE_GRILLA(DateAdd(DateInterval.Day, -1, CDate(txtDesde.Text))).ToString("C2")

    Me.Cursor = Cursors.Default

    With Reportes
      .RPT_Name = PathRPT + "CtaCteEntidad2.rpt"
      ' Only this user's rows within the range are shown. TOTAL_SALDO is Pos, so it includes rows
      ' after Hasta as well.
      .RPT_FiltroSQL = "{RPT_CTACTE.ID_USUARIO}=" & sID_USUARIO & " and " & sRango
      .RPT_ModoImpresion = ModoDeImpresion.Dialogo
      .RPT_CopiasImpresion = 1
      ' Parameters are passed as name=value pairs joined by "&". ESPROVEEDOR is "T" or "F".
      .RPT_Parametros = "ESPROVEEDOR=" & IIf(EsProveedor, "T", "F").ToString & "&DETALLADO=V&EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Resumen de Cuenta&SUBTITULO=(Fecha de pago desde el " & txtDesde.Text & " al " & txtHasta.Text & ")&SALDO_INICIAL=" & sRangoSaldoInicial & "&TOTAL_SALDO=" & Format(Pos, "c2")
      .ShowDialog()
    End With

    Me.btnIMPRIMIR.Enabled = True : Me.PANEL_FECHAS.Enabled = True

  End Sub

  ''' <summary>
  ''' Sums HABER minus DEBE from row 0 through the focused row. This is the opposite sign to Pos and
  ''' to SALDO_INICIAL_DESDE_GRILLA. For example, a non-cash HABER of 500 and a non-cash DEBE of 200
  ''' give 300, and a cash row adds nothing. A focused group row leaves the label unchanged.
  ''' </summary>
  Private Sub ACTUALIZAR_SALDO_POSICIONADO()
    If Me.GridViewCTACTE.FocusedRowHandle < 0 Then Exit Sub
    Dim dDetalleSaldo As Double
    'SALDO PROVEEDOR HASTA LA FILA INCLUSIVE DE LA GRILLA
    For n = 0 To Me.GridViewCTACTE.FocusedRowHandle
      If Me.GridViewCTACTE.GetRowCellDisplayText(n, "CONCEPTO").ToString.StartsWith("Anticipo directo") Then
        'SI ES UN ANTICIPO DIRECTO, LO SALTEAMOS ... PORQUE EN EL SALDO AL CONTADO QUE ARMAMOS QUE ES 0 AFECTARIA
        'EN CASO CONTRARIO PODRIAMOS PONER EL SALDO EN -205 CUANDO UN COMPROBANTE A CONTADO TENGA UN ANTICIPO DIRECTO POR 205 EN LA CUENTA DE ESE PROVEEDOR
        Continue For
      End If
      ' A row counts only when PAGO_CONTADO_B is empty or starts with "F". Rows whose flag reads
      ' as true are skipped.
      If Me.GridViewCTACTE.GetRowCellValue(n, "PAGO_CONTADO_B").ToString = "" Then
        dDetalleSaldo += Me.GridViewCTACTE.GetRowCellDisplayText(n, "HABER").ToString
        dDetalleSaldo -= Me.GridViewCTACTE.GetRowCellDisplayText(n, "DEBE").ToString
      ElseIf Me.GridViewCTACTE.GetRowCellValue(n, "PAGO_CONTADO_B").ToString.StartsWith("F") Then
        dDetalleSaldo += Me.GridViewCTACTE.GetRowCellDisplayText(n, "HABER").ToString
        dDetalleSaldo -= Me.GridViewCTACTE.GetRowCellDisplayText(n, "DEBE").ToString
      End If
    Next

    Me.lblDetalleCtaCtePosicion.Text = "$ " & Format(dDetalleSaldo, "n2")

  End Sub

  ''' <summary>
  ''' Rows are hidden by these rules, in order. "-1" is never hidden. MIC and MIP references are
  ''' always hidden. A reference is hidden when a row carrying it with a null REF_CTACTE is reached
  ''' before the count passes 1. Otherwise a reference is hidden when it appears more than once in tbl, so
  ''' all copies of a duplicated REFERENCIA disappear, not just the extras.
  ''' </summary>
  Private Function EXISTE_REFERENCIA(ByVal Referencia As String) As Boolean
    If Referencia = "-1" Then Return False

    If Referencia.StartsWith("MIC") Or Referencia.StartsWith("MIP") Then
      Return True
    End If

    Dim Repetir As Integer = 0
    ' The scan covers every row of tbl, hidden or not, and restarts for each row that the filter
    ' tests.
    For n = 0 To Me.tbl.Rows.Count - 1
      If IsDBNull(Me.tbl.Rows(n)("REF_CTACTE")) AndAlso Me.tbl.Rows(n).Item("REFERENCIA") = Referencia Then
        Return True
      End If

      Dim REF As String = Me.tbl.Rows(n)("REFERENCIA")

      ' For example, a REFERENCIA found in two rows that both have REF_CTACTE set reaches Repetir
      ' 2 on the second match, and both rows are hidden. A reference found in one such row only
      ' stays visible.
      If Me.tbl.Rows(n).Item("REFERENCIA") = Referencia Then Repetir += 1
      If Repetir > 1 Then
        Return True
      End If
    Next

    Return False
  End Function
End Class
