' Posts one row of the receipt's balance grid as a new current-account movement in the CTACTE
' table. AgregarComprobanteCtaCte reads the chosen grid row and builds its key and references,
' either from the receipt number fields or from a fresh advance number. It then decides whether
' the amount is a debit or a credit and inserts the row with the server date. Any failure is
' rethrown with the method name prepended.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' FilaSaldos is a row handle in GridViewSaldos. IdCtaCte selects the existing movement whose
    ''' REFERENCIA is reused for ordinary rows.
    ''' </summary>
    Sub AgregarComprobanteCtaCte(ByVal FilaSaldos As Integer, ByVal NroRec As Integer, ByVal IdCtaCte As Integer)
        Try
            Dim CUIT As String = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditENTIDADES.EditValue, False)
            Dim Referencia As String
            Dim Clave As String
            Dim REF_CTACTE As String
            Dim Debe As String
            Dim Haber As String
            Dim RefCtaCte As String


            ' Advance rows take a new key from the NRO_ANC counter, zero-padded to eight digits,
            ' and that key also serves as reference and REF_CTACTE. Other rows are keyed by
            ' talonario and receipt number.
            If GridViewSaldos.GetRowCellValue(FilaSaldos, "CONCEPTO").ToString = "Anticipo Clientes" Then
                Clave = "ANC-" & "X-" & "0001-" & USR_SQL.MASCARA_CEROS(USR_SQL.CONTROL_CLAVE("NRO_ANC", "A"), 8)
                Referencia = Clave
                RefCtaCte = Referencia
            Else
                Clave = "RC-" & "X-" & (txtNroTalonario.Text) & "-" & txtNroRecibo.Text.Trim
                Referencia = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REFERENCIA", IdCtaCte, False)
                RefCtaCte = Clave
            End If
            ' Stays zero, so the posted amount is the absolute grid saldo.
            Dim valor As Double = 0
            'Controla los pagos a Proveedores
            If Referencia.StartsWith("NCC") Or Referencia.StartsWith("NCE") Or Referencia.StartsWith("ACC") _
                Or Referencia.StartsWith("ANC") And Not Clave.StartsWith("ANC") Then
                ' And binds tighter than Or, so the Clave test only qualifies the ANC case.
                ' Example: SALDO -1500 with reference NCC gives Debe 1500 (formatted) and Haber 0,
                ' while any reference outside the four prefixes puts 1500 in Haber.
                Debe = SIS_FuncionesGenerales.FORMATO_IMPORTE(Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")) - valor)
                Haber = 0
            Else
                Debe = 0
                Haber = SIS_FuncionesGenerales.FORMATO_IMPORTE(Math.Abs(GridViewSaldos.GetRowCellValue(FilaSaldos, "SALDO")) - valor)
            End If
            REF_CTACTE = ""
            ' Advance concepts also store the receipt key in REF_CTACTE2; other rows leave it
            ' empty.
            If GridViewSaldos.GetRowCellDisplayText(FilaSaldos, "CONCEPTO").StartsWith("Anticipo ") Then
                REF_CTACTE = "RC-" & "X-" & (txtNroTalonario.Text) & "-" & txtNroRecibo.Text
            End If
            Dim PROVEEDOR_B As Integer
            Dim DESCRIPCION As String

            'Venta Contado
            If USR_VariablesGlobalesProyecto.IdRegistroActual = -6 Then
                ' PROVEEDOR_B set to 1 and a description suffix mark the counter-sale case.
                PROVEEDOR_B = 1
                DESCRIPCION = " Por venta Contado " & REF_CTACTE
            Else
                PROVEEDOR_B = 0
                DESCRIPCION = ""
            End If

            ' Text values double their single quotes. Debe, Haber and the entity id are inserted
            ' unquoted, and all three dates use the server date.
            Dim SQL As String = "insert into [CTACTE] " & _
                                "(NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE,REF_CTACTE2) " & _
                                "values ('" & CUIT.Replace("'", "''") & "'," & _
                                "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "'," & _
                                "'" & SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "','" & _
                                (GridViewSaldos.GetRowCellValue(FilaSaldos, "DETALLE") & DESCRIPCION).Replace("'", "''") & "'," & Debe & "," & _
                                Haber & ",'" & _
                                Clave.Replace("'", "''") & "','" & _
                                Referencia.Replace("'", "''") & "'," & _
                               "0," & _
                                GridLookUpEditENTIDADES.EditValue & "," & PROVEEDOR_B & ",'" & _
                                SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)) & "','" & _
                                RefCtaCte.Replace("'", "''") & "','" & REF_CTACTE.Replace("'", "''") & "')"

            ' A False result becomes an exception so the Catch reports it like any other failure.
            If Not USR_SQL.EJECUTAR_SQL(SQL) Then
                Throw New Exception("EJECUTAR_SQL returned False")

            End If
        Catch ex As Exception
            ' Wraps every error, including the one above, with the method name and full exception
            ' text.
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)
        End Try
    End Sub

End Class
