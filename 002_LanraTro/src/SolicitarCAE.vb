Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Lists the sales vouchers that block invoicing (an entity and ERROR_FE other than 'Aprobado',
''' the callers' own test) and asks VELNEVEX for the CAE of the chosen one: config.ini [FE] CMD 1
''' with IDCP, started through ProcessHelper. VELNEVEX writes the CAE into the CP row itself and
''' answers in [FE] CAE and FCAE, or a "?n" code in CAE.
''' </summary>
Public Class SolicitarCAE

    Private m_cancelar As Boolean = False
    Private tbl As New DataTable("CP")

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub SolicitarCAE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub SolicitarCAE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                SOLICITAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub SolicitarCAE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridControlCP.DataSource = CreateDataTable()
    End Sub

    Public Function CreateDataTable() As DataTable
        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter("Select ID_CP,FECHA,REFERENCIA,ENTIDAD,TOTAL,STATUS_FE from [VISTA CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado' ORDER BY ID_CP", cn)
        Try
            tbl.Rows.Clear()
            da.Fill(tbl)
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
        End Try
        cn.Dispose()
        Return tbl
    End Function

    ''' <summary>
    ''' The codes VELNEVEX writes for command 1, worded as ConsultarCAE words them.
    ''' </summary>
    Private Function MENSAJE_VELNEVEX(ByVal Codigo As String) As String
        Select Case Codigo
            Case "?0" : Return "No se encontró en sistema"
            Case "?1" : Return "No se encontró el comprobante en la BD"
            Case "?2" : Return "Error al devolver información del comprobante en la BD"
            Case "?3" : Return "El número de DNI del receptor es incorrecto"
            Case "?4" : Return "No se pudo obtener el CAE del comprobante solicitado"
            Case "?5" : Return "No se pudo obtener el ultimo número de comprobante emitido en ARCA"
            Case "?6" : Return "Error al actualizar CAE en BD"
            Case "?7" : Return "Error al actualizar CAE sin autorizar en BD"
            Case "?8" : Return "Error al ejecutar la solicitud del CAE"
            Case "?12" : Return "No se encontró el número de comando especificado"
            Case "?13" : Return "No se especificó un número de comando"
            Case Else : Return Codigo
        End Select
    End Function

    Private Sub SOLICITAR()

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GridViewCP
        If View.FocusedRowHandle < 0 Then Exit Sub

        Dim IdCP As String = View.GetRowCellValue(View.FocusedRowHandle, "ID_CP").ToString
        Dim Referencia As String = View.GetRowCellValue(View.FocusedRowHandle, "REFERENCIA").ToString

        If XtraMessageBox.Show("Desea solicitar el CAE del comprobante " & Referencia & " ?", "Solicitud CAE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim ProInI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        Dim Intentos As Integer = 0

        ' CAE and FCAE are emptied so the wait below sees only the answer to this request.
        ProInI.WriteString("FE", "SISDB", "LanraTro")
        ProInI.WriteString("FE", "IDCP", IdCP)
        ProInI.WriteString("FE", "CAE", "")
        ProInI.WriteString("FE", "FCAE", "")
        ProInI.WriteString("FE", "CMD", "1")

        System.Threading.Thread.Sleep(50)

        Me.Cursor = Cursors.WaitCursor
        ProcessHelper.ManejarProcesoVELNEVEX()

        ' The request goes to AFIP, so the wait is bounded in time (about five minutes) rather than
        ' in reads of config.ini alone.
        Do While ProInI.GetString("FE", "CAE", "") = ""
            Intentos = Intentos + 1
            System.Threading.Thread.Sleep(1)
            If Intentos > 300000 Then
                Me.Cursor = Cursors.Default
                MsgBox("supero el tiempo de espera....")
                Exit Sub
            End If
        Loop
        System.Threading.Thread.Sleep(400)
        Me.Cursor = Cursors.Default

        Dim CAE As String = ProInI.GetString("FE", "CAE", "")
        Dim FCAE As String = ProInI.GetString("FE", "FCAE", "")

        If CAE.StartsWith("?") Or CAE.StartsWith("err") Then
            XtraMessageBox.Show(MENSAJE_VELNEVEX(CAE), "Solicitud CAE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            XtraMessageBox.Show("Comprobante " & Referencia & vbCrLf & "C.A.E. N° " & CAE & " - C.A.E. Vto. " & FCAE, "Solicitud CAE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' An approved voucher leaves the list; a refused one stays with its new status.
        CreateDataTable()

    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Solicitar CAE"
                SOLICITAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

End Class
