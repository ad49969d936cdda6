' Applies a percentage increase or discount to the unit price of the Presupuestos item-grid rows
' whose article ID begins with "C-", with the amount typed in txtPorcentaje and the direction
' chosen in RadioGroup1. GUARDAR validates the percentage and then calls APLICAR_AJUSTE_REP_PRE.
' That function rewrites PUNIT, TOTAL and IVA for each matching row, both in the grid and in the
' [PRE ITEMS] table, and then records one event describing the change. The m_cancelar flag is set
' only by CERRAR and by a successful GUARDAR, and it is what lets FormClosing allow the form to
' close.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class AjustarRepuestos

  Private m_cancelar As Boolean = False
  Private Sub AjustarRepuestos_FormClosing(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                         Handles Me.FormClosing
    ' A user close is refused unless m_cancelar is set, so the title-bar close does nothing. Only
    ' CERRAR or a successful GUARDAR close the form.
    If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
      e.Cancel = True
    End If
  End Sub
  Private Sub AjustarRepuestos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.F12
        Call CERRAR()
      Case Keys.F11
        Call GUARDAR()
    End Select
  End Sub
  ''' <summary>
  ''' Buttons are told apart by their caption text, so a changed caption stops its action from
  ''' running.
  ''' </summary>
  Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
    Select Case e.Button.Caption
      Case "(F11) Aplicar Ajuste"
        Call GUARDAR()
      Case "(F12) Salir"
        Call CERRAR()
    End Select
  End Sub

  Private Sub CERRAR()
    m_cancelar = True
    Me.Close()
  End Sub

  Private Sub GUARDAR()
    ' OrElse keeps the comparison with zero from running on non-numeric text; "0" is rejected,
    ' while a negative value passes and reverses the direction of the adjustment.
    If Not IsNumeric(txtPorcentaje.Text) OrElse txtPorcentaje.Text = 0 Then
      XtraMessageBox.Show("Debe ingresar al menos un valor.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    Me.Cursor = Cursors.WaitCursor
    ' On failure the form stays open, but rows processed before the failing one keep their new
    ' values in the grid and in the table.
    If APLICAR_AJUSTE_REP_PRE() = False Then
      Me.Cursor = Cursors.Default
      XtraMessageBox.Show("Se produjeron errores al actualizar los repuestos del presupuesto, por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    Me.Cursor = Cursors.Default

    m_cancelar = True
    Me.Close()
  End Sub


  Private Function APLICAR_AJUSTE_REP_PRE() As Boolean
    Try
      '------------------------------------------------------------------------
      'Variabels uxilares
      Dim iCnt_Repuestos As Integer = 0
      Dim sDet_Repuestos As String = ""
      Dim dTotalIVA As Double = 0
      Dim dTotalII As Double = 0
      Dim dPU As Double
      Dim dCant As Double

      '##############################################
      'Recorro la grilla 
      For ll = 0 To Presupuestos.GridViewITEMS.RowCount - 1

        '##############################################################################################################
        'Solo trabajo con REPUESTOS (los insumos son Picos de lubricantes Ej. C-01 Aceite SAE 10W/40 Negro Glicerinado)
        Dim sIDIC As String = Presupuestos.GridViewITEMS.GetRowCellDisplayText(ll, "ID_ARTICULO")
        ' An ID shorter than two characters yields only what it has.
        Dim sCaracter As String = Strings.Left(sIDIC, 2)

        If sCaracter = "C-" Then
          iCnt_Repuestos += 1
          dPU = CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(ll, "PUNIT"))
          ' The detail line records the price before the adjustment, because dPU is only changed
          ' below.
          sDet_Repuestos &= Presupuestos.GridViewITEMS().GetRowCellDisplayText(ll, "DESCRIPCION") & " ( P/Unit. $ " & dPU & " )" & vbNewLine
          dCant = CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(ll, "CANTIDAD"))

          '##############################################################################################################
          'Modifico el Precio Unitario en memoria
          If Me.RadioGroup1.SelectedIndex = 0 Then
            dPU = dPU * ((1 + CDbl(txtPorcentaje.Text) / 100)) ' Aumento
          Else
            dPU = dPU - (dPU * (CDbl(txtPorcentaje.Text) / 100))  'Descuento
          End If
          Presupuestos.GridViewITEMS.SetRowCellValue(ll, "PUNIT", dPU)

          '##############################################################################################################
          'Modifico el el TOTAL en memoria
          Presupuestos.GridViewITEMS.SetRowCellValue(ll, "TOTAL", dPU * dCant)

          '##############################################################################################################
          'Modifico el el IVA en memoria
          dTotalII = dPU * (1) * (CDbl(Presupuestos.GridViewITEMS.GetRowCellValue(ll, "PORC_IVA")) / 100)
          Presupuestos.GridViewITEMS.SetRowCellValue(ll, "IVA", dTotalII)

          '#########################################################
          'Actualizo el PRECIO UNITARIO y el TOTAL en la tabla SQL
          Try
            ' The row is matched by its ID_IC together with the budget ID in
            ' USR_VariablesGlobalesProyecto.IdPreAjusteRep, and the amounts pass through
            ' FORMATO_IMPORTE before being placed in the SQL text. A False result breaks into an
            ' attached debugger and then throws.
            If USR_SQL.EJECUTAR_SQL("update [PRE ITEMS] set PUNIT=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(dPU.ToString) & ",IVA=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(dTotalII.ToString) & ",TOTAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE((dPU * dCant).ToString) & " WHERE ID_IC=" & Presupuestos.GridViewITEMS.GetRowCellValue(ll, "ID_IC") & " and ID_PRE=" & USR_VariablesGlobalesProyecto.IdPreAjusteRep) = False Then
              If Debugger.IsAttached Then Debugger.Break()
              Throw New Exception("Update error")
            End If
          Catch ex As Exception
            ' Rethrowing ends the loop at this row, and the outer Catch reports through
            ' PROCESAR_ERROR and returns False.
            Throw New Exception("Update error :" & ex.ToString)
          End Try

        End If
      Next

      ' Removes the final vbNewLine, which is two characters, so the logged detail ends at the
      ' last item.
      If Len(sDet_Repuestos) > 2 Then
        sDet_Repuestos = sDet_Repuestos.Substring(0, (Len(sDet_Repuestos) - 2))
      End If

      'Registro el suceso
      If Me.RadioGroup1.SelectedIndex = 0 Then ' Aumento
        ' The event key is built from txtNroTalonario and txtNroComprobante; with no matching rows
        ' the count reads 0 and the detail is empty.
        Call INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text, "Se aumentó un " & txtPorcentaje.Text & " % en " & iCnt_Repuestos.ToString & " repuesto/s según detalle: " & vbNewLine & sDet_Repuestos)
      Else  'Descuento
        Call INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text, "Se descontó un " & txtPorcentaje.Text & " % en " & iCnt_Repuestos.ToString & " repuesto/s según detalle: " & vbNewLine & sDet_Repuestos)
      End If
      Return True

    Catch
      PROCESAR_ERROR("APLICAR_AJUSTE_REP_PRE", Err.Number, Err.Description, True, False)
      Err.Clear()
      Return False
    End Try
  End Function

End Class
