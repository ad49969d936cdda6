Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Mails the approved electronic sales vouchers (those with a CAE) to their customers. A voucher
''' counts as sent once [SUCESOS] holds an "Envío Email" entry for its reference, the entry
''' EnviarEmailPresupuesto also writes; the list shows either the vouchers still to send or those
''' sent, from a date on. Each mail goes through SendMailFE with the PDF that "Generar PDF" left
''' under FEPPDF, named as EnviarEmailComprobante finds it.
''' </summary>
Public Class EnviosCompElectronicos

    ''' <summary>
    ''' Prefix of the event description that marks a voucher as sent. The list query matches it with
    ''' LIKE and a trailing "%", and the logged entry is this prefix followed by the address, so
    ''' both sides must keep the same text, trailing space included.
    ''' </summary>
    Private Const SucesoEnvio As String = "Envío Email "

    ''' <summary>
    ''' A user close is cancelled while this is False, and only CERRAR sets it, so F12 or the Salir
    ''' button is the way out.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Setting the date and the radio group in Load raises their change events; this flag keeps
    ''' those handlers from reloading before the grid is bound.
    ''' </summary>
    Private mbCargado As Boolean = False
    ''' <summary>
    ''' One table is reused for the life of the form. CreateDataTable clears and refills it in
    ''' place, so the grid bound to it shows each reload without rebinding, and ENVIAR_TODOS reads
    ''' its current rows.
    ''' </summary>
    Private tbl As New DataTable("CP")

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub EnviosCompElectronicos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is cancelled, so closes for other reasons, such as a system shutdown,
        ' still go through.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub EnviosCompElectronicos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                ENVIAR_TODOS()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub EnviosCompElectronicos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        ' The list starts 30 days before the date returned by DEVOLVER_FECHA_SERVER.
        txtDesde.DateTime = FG.DEVOLVER_FECHA_SERVER(False).AddDays(-30)
        RadioGroupESTADO.SelectedIndex = 0
        GridControlCP.DataSource = CreateDataTable()
        mbCargado = True
    End Sub

    Private Sub RadioGroupESTADO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupESTADO.SelectedIndexChanged
        If mbCargado Then CreateDataTable()
    End Sub

    Private Sub txtDesde_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesde.EditValueChanged
        If mbCargado Then CreateDataTable()
    End Sub

    Public Function CreateDataTable() As DataTable

        ' The subquery count is left without a comparison so the branch below can finish it. "=0"
        ' lists vouchers with no send entry yet, and ">0" lists those already sent.
        Dim SQL As String = "Select ID_CP,FECHA,REFERENCIA,ID_ENTIDAD,ENTIDAD,EMAIL,TOTAL,CAE from [VISTA CP] v " & _
                            "where PROVEEDOR_B <> 1 and ERROR_FE='Aprobado' and CAE IS NOT NULL and FECHA>=@DESDE and " & _
                            "(Select COUNT(*) from [SUCESOS] s where s.REFERENCIA=v.REFERENCIA and s.DESCRIPCION LIKE @SUCESO)"
        If RadioGroupESTADO.SelectedIndex = 0 Then
            SQL &= "=0"
        Else
            SQL &= ">0"
        End If
        SQL &= " ORDER BY ID_CP"

        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(SQL, cn)
        ' Taking .Date drops the time part, so every voucher from the start of that day is
        ' included.
        da.SelectCommand.Parameters.AddWithValue("@DESDE", txtDesde.DateTime.Date)
        da.SelectCommand.Parameters.AddWithValue("@SUCESO", SucesoEnvio & "%")
        Try
            ' Clearing first keeps rows from piling up across reloads. If Fill fails, the error is
            ' reported and the table stays cleared or only partly filled.
            tbl.Rows.Clear()
            da.Fill(tbl)
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
        End Try
        cn.Dispose()
        Return tbl

    End Function

    ''' <summary>
    ''' Sends one voucher of the list. Returns "" once the mail is sent and logged, otherwise why it
    ''' was not sent.
    ''' </summary>
    Private Function ENVIAR_COMPROBANTE(ByVal Fila As DataRow) As String

        Dim Referencia As String = Fila("REFERENCIA").ToString
        Dim Email As String = Fila("EMAIL").ToString.Trim
        ' Trim makes an address of spaces only count as missing, and this check runs before any
        ' database or file work.
        If Email = "" Then Return "no tiene dirección de correo"

        Try
            Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            cn.Open()
            Dim cmd As New SqlCommand("Select ENTIDAD_COMPLETA from [VISTA ENTIDADES] where ID_ENTIDAD=@ID_ENTIDAD", cn)
            cmd.Parameters.AddWithValue("@ID_ENTIDAD", CInt(Fila("ID_ENTIDAD")))
            ' If no entity row is found, ExecuteScalar returns Nothing and ToString throws; the
            ' Catch below returns that message as the reason.
            Dim EntidadCompleta As String = cmd.ExecuteScalar().ToString
            cn.Close()

            ' The file name is built as FEPPDF + reference + "-" + full entity name with every "/"
            ' removed. For example, reference R1 and entity X/Y give the name R1-XY.pdf under that
            ' folder.
            Dim ArchivoPDF As String = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(EntidadCompleta, "/", "") & ".pdf"
            If IO.File.Exists(ArchivoPDF) = False Then Return "no se encuentra el PDF " & ArchivoPDF

            Dim Mensaje As String = PARAMETRO_SISTEMA("FEEMAILFIN") & vbCrLf & vbCrLf & "Atte." & vbCrLf & PARAMETRO_SISTEMA("TITULOEMPRESA")
            If Not KRN_FacturacionElectronica.SendMailFE(Email, "Envío Comprobante Electrónico Taller " & PARAMETRO_SISTEMA("TITULOEMPRESA"), _
                                                         "Adjunto Comprobante " & Referencia, Mensaje, Email, ArchivoPDF) Then
                Return "hubo errores al enviar el correo"
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

        ' The entry is written only after the send succeeds, and it is what moves the voucher out
        ' of the pending list on the next reload.
        INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, Referencia, SucesoEnvio & Email)
        Return ""

    End Function

    Private Sub ENVIAR(ByVal Filas As List(Of DataRow))

        ' An empty list returns before the confirmation prompt, so no dialog appears.
        If Filas.Count = 0 Then Exit Sub
        If XtraMessageBox.Show("Desea enviar " & Filas.Count & " comprobante(s) por correo electrónico ?", "Envío", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim Enviados As Integer = 0
        Dim Errores As String = ""
        Me.Cursor = Cursors.WaitCursor
        EnviandoEmail.Show()
        EnviandoEmail.Refresh()
        For Each Fila As DataRow In Filas
            ' DoEvents processes pending window messages between sends, so the notice and the form
            ' keep repainting during a long batch.
            Application.DoEvents()
            Dim Motivo As String = ENVIAR_COMPROBANTE(Fila)
            If Motivo = "" Then
                Enviados += 1
            Else
                ' Each failure adds one line of the form "reference: reason", and these lines are
                ' shown together in the final message.
                Errores &= vbCrLf & Fila("REFERENCIA").ToString & ": " & Motivo
            End If
        Next
        EnviandoEmail.Dispose()
        Me.Cursor = Cursors.Default

        If Errores = "" Then
            XtraMessageBox.Show("Comprobantes enviados: " & Enviados, "Envío", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Comprobantes enviados: " & Enviados & vbCrLf & "No enviados:" & Errores, "Envío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' Reloading after the batch takes the sent vouchers out of the pending view.
        CreateDataTable()

    End Sub

    Private Sub ENVIAR_TODOS()
        Dim Filas As New List(Of DataRow)
        ' Rows are copied into a list so the whole batch and the single focused row go through the
        ' same ENVIAR path.
        For Each Fila As DataRow In tbl.Rows
            Filas.Add(Fila)
        Next
        ENVIAR(Filas)
    End Sub

    Private Sub ENVIAR_SELECCIONADO()
        ' A negative handle means no data row is focused, so nothing is sent.
        If GridViewCP.FocusedRowHandle < 0 Then Exit Sub
        Dim Filas As New List(Of DataRow)
        Filas.Add(GridViewCP.GetDataRow(GridViewCP.FocusedRowHandle))
        ENVIAR(Filas)
    End Sub

    Private Sub CERRAR()
        ' Setting the flag first lets FormClosing allow this close.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so changing a caption on the form stops its action
        ' from running.
        Select Case e.Button.Caption
            Case "(F11) Enviar Todos"
                ENVIAR_TODOS()
            Case "Enviar Seleccionado"
                ENVIAR_SELECCIONADO()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

End Class
