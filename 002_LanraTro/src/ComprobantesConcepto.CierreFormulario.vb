' When the form closes, it can settle the voucher in cash and then open a follow-up form. If
' changes were made and the first option of the imputation radio group is selected, it picks the
' debit or credit side from the voucher type and the supplier/customer mode. It then builds the
' reference and, if no current-account row matches it, records a cash movement and marks the
' current-account entry as saldado. Finally it may open the receipt or payment-order form, clears
' the voucher type and resets a shared global flag.
Imports KRN_FuncionesGenerales
Imports System.Data.SqlClient

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' The closing cash settlement runs only when this is True; it starts False.
    ''' </summary>
    Dim m_cambios As Boolean = False
    Public m_guardar As Boolean = False

    Dim tbl As New DataTable("COMPROBANTE")
    Dim tblTC As New DataTable("TC")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    Dim tblMonedas As New DataTable("MONEDAS")
    Dim tblIVA As New DataTable("IVA")
    Dim tblCC As New DataTable("CC")
    Dim tblItemConceptos As New DataTable("CP ITEM CONCEPTO")
    Dim tblConceptos As New DataTable("CONCEPTOS")

    Public mbCerrar As Boolean = False

    Dim m_cancelar As Boolean = False

    Public Campos() As String = New String() {"ID_CP", "FECHA", "ID_ENTIDAD", "ID_TC", "LETRA", "TALONARIO",
                                              "NRO", "CAI", "ID_MONEDA", "COT_MONEDA", "COT_FECHA", "OBSERVACIONES",
                                              "ID_TI", "SUBTOTAL", "DESCUENTO", "EXENTO", "GRAVADO", "IVA",
                                              "IVA21", "IVA27", "IVA105", "PER_IVA", "PER_IB",
                                              "PER_IB_PCIA", "IMP_INT", "TOTAL", "MES_FISCAL", "AÑO_FISCAL", "ANULADA_B",
                                              "CONTROL", "FECHA_VENC", "PAGO_CONTADO_B", "REFERENCIA", "CONCEPTO_B", "PROVEEDOR_B", "DESC_PORC_B", "ID_CC",
                                              "IVA_OTROS", "LP", "DESC_LP"}

    Dim FG As New FuncionesGenerales

    Public ActualizarImportes As Boolean = True

    Public EmitirRecibo As Boolean = False
    Public EmitirOP As Boolean = False

    Public Leyenda As String = ""
    Public IvaCalculo As String = "0"

    Public Balancear As Boolean = True

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub ComprobantesConcepto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If m_cambios = True Then

            If Me.RadioGroupFormaImputacion.SelectedIndex = 0 Then

                Dim modulo As String
                Dim TpOPRC As String
                Dim TpERP As String

                ' DEBE keeps its default of False when the voucher type text matches none of the
                ' three names below.
                Dim DEBE As Boolean

                Dim tipo_comp As String

                ' Example: supplier mode with "Factura" gives DEBE False and customer mode with
                ' "Factura" gives True; a credit note always takes the opposite side.
                If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                    modulo = "%OP-X%"

                    tipo_comp = Me.txtTC.Text
                    If tipo_comp = "Factura" Then
                        DEBE = False
                    ElseIf tipo_comp = "Nota de Débito" Then
                        DEBE = False
                    ElseIf tipo_comp = "Nota de Crédito" Then
                        DEBE = True
                    End If

                Else
                    modulo = "%RC-X%"

                    tipo_comp = Me.txtTC.Text
                    If tipo_comp = "Factura" Then
                        DEBE = True
                    ElseIf tipo_comp = "Nota de Débito" Then
                        DEBE = True
                    ElseIf tipo_comp = "Nota de Crédito" Then
                        DEBE = False
                    End If

                End If

                ' Referencia must be composed here, before it is escaped and used in both queries
                ' below.
                COMPONER_REFERENCIA()

                ' Single quotes are doubled so the reference can sit inside a SQL string literal;
                ' A'B becomes A''B.
                Dim RefSQL As String = Replace(Referencia, "'", "''")

                ' The module pattern uses LIKE wildcards. The cash movement is recorded only when
                ' no CTACTE row has this CONTROL with a REF_CTACTE in the same module.
                If USR_SQL.CANTIDAD_REGISTROS("Select CONTROL,REF_CTACTE from [CTACTE] where CONTROL='" & RefSQL & "' AND (REF_CTACTE LIKE N'" & modulo & "')") < 1 Then
                    ' The concept, payment type and currency IDs are looked up by name, the date
                    ' comes from the form text, and the total is passed as typed. A failure only
                    ' shows a message, and closing continues.
                    If SIS_FuncionesCaja.INGRESAR_MOVIMIENTO_CAJA(True, Referencia, USR_SQL.DEVOLUCION_PRIMARIA("CONCEPTOS CAJA", "CC", "ID_CC", "EFECTIVO", True), DEBE, USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO CAJA", "TP", "ID_TP", "EFECTIVO", True), FORMATO_FECHA(Me.txtFechaComprobante.Text), USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True), Me.txtTotal.Text, 1, "S/D") = False Then
                        MessageBox.Show("No se pudo registrar el movimiento de caja.", "Caja", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    ' This blocks the UI thread for one second before the update runs.
                    System.Threading.Thread.Sleep(1000)
                    ' Rows are updated only where both REFERENCIA and CONTROL equal the reference.
                    ' A failure is reported and not retried.
                    If USR_SQL.EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1 WHERE REFERENCIA='" & RefSQL & "' AND CONTROL='" & RefSQL & "'") = False Then
                        MessageBox.Show("No se pudo marcar como saldado el movimiento de cuenta corriente.", "Cuenta corriente", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If

            End If
        End If

        ' Receipts open only in customer mode. Both operands of And are evaluated.
        If EmitirRecibo = True And USR_VariablesGlobalesProyecto.EsProveedor = False Then
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            USR_VariablesGlobalesProyecto.IdRegistroActual = -2
            Threading.Thread.Sleep(1500)
            ' ShowDialog blocks until the receipt form closes, and the form is then disposed.
            LanraTro.Recibos.ShowDialog() : LanraTro.Recibos.Dispose()
        End If

        ' This mirrors the receipt branch, but runs only in supplier mode and opens the payment
        ' order form.
        If EmitirOP = True And USR_VariablesGlobalesProyecto.EsProveedor = True Then
            USR_VariablesGlobalesProyecto.ModoAddSimple = True
            USR_VariablesGlobalesProyecto.IdRegistroActual = -2
            Threading.Thread.Sleep(1500)
            LanraTro.OrdenDePago.ShowDialog() : LanraTro.OrdenDePago.Dispose()
        End If

        txtTC.Text = ""

        FG = Nothing

        ' EnNegro is reset on every close, whichever branches ran.
        USR_VariablesGlobalesProyecto.EnNegro = False

    End Sub


End Class
