' Builds value arrays from data rows for several table names, releases the record locks when the
' form closes, and maps keyboard shortcuts to saving and closing. The form-level NombreTabla and
' txtNroMOV values feed both the row mapping and the lock cleanup.
Imports DevExpress.XtraBars
Imports DevExpress.Skins
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors.Repository
Imports LanraTro.BASE_DE_DATOS_COMUN
Imports MySql.Data.MySqlClient

Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The table name picks which columns are copied and in what order; because the NombreTabla
    ''' case is tested first, it wins if NombreTabla equals one of the literal names below.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla

            Case NombreTabla
                ' Reads Campos(0) through Campos(7), so Campos needs at least eight entries.
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6)), dr(Campos(7))}

            Case "VISTA MI-SALDOS"
                Return New Object() {dr("ID_RS"), dr("NRO"), dr("CONCEPTO"), dr("ID_CTACTE"), dr("FECHA_VENCIMIENTO"), dr("FECHA_COMPROBANTE"), dr("DETALLE"), dr("DEBE"), dr("HABER"), dr("CONTROL"), dr("N_B"), dr("SALDO")}

            Case "TIPOS PAGO ENTIDAD"
                Return New Object() {dr("ID_TPE"), dr("TPE")}

            Case "VISTA COMBOBOX CTACTE SALDOS"
                Return New Object() {dr("ID_CTACTE"), dr("REFERENCIA"), dr("CONTROL"), dr("ID_ENTIDAD")}

            Case "ENTIDADES"
                Return New Object() {dr("ID_ENTIDAD"), dr("ENTIDAD_COMPLETA"), dr("CLASE_ENTIDAD"), dr("ACTIVO_B")}

        End Select
        ' An unknown table name yields Nothing rather than an empty array.
        Return Nothing
    End Function
    Private Sub CompensacionComprobantes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both locks are released under the same key built from txtNroMOV, one for NombreTabla and
        ' one for "MN".
        BORRAR_BLOQUEO(NombreTabla, MASCARA_CEROS(Me.txtNroMOV.Text, 8))
        BORRAR_BLOQUEO("MN", MASCARA_CEROS(Me.txtNroMOV.Text, 8))
        FG = Nothing
        PantallaPrincipal.Cursor = Cursors.Default
    End Sub

    Private Sub CompensacionComprobantes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : CERRAR()
        End Select

    End Sub

End Class
