Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors

''' <summary>
''' One online proforma request of [PROFORMAS] (ID_PRO in IdRegistroActual), as DescargaProformas
''' stored it: the interested party, the vehicle and the insurer. The user marks it as quoted
''' (PRESUPUESTADA) and can look at the photos downloaded with it, in ProformaFotos.
''' </summary>
Public Class Proformas

    ''' <summary>
    ''' Set by Proformas_Load from REFERENCIA and read by VER_FOTOS to build the photo folder. It
    ''' stays "" when no row is found, and VER_FOTOS then reports that there are no photos.
    ''' </summary>
    Dim Referencia As String = ""

    Private Sub Proformas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The keys reach the form from any control because KeyPreview is set in the designer.
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Loads the single row whose ID_PRO equals IdRegistroActual into the boxes. If the query
    ''' throws, the error is reported and tbl stays empty, so the boxes keep their designer values.
    ''' </summary>
    Private Sub Proformas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tbl As New DataTable
        Try
            Using oConexion As New SqlConnection(CadenaConexionSQLWindows)
                Using oDataAdapter As New SqlDataAdapter("Select ID_PRO,REFERENCIA,FECHA_PRO,FECHA_RECEP,PATENTE,INTERESADO,TELEFONOS,EMAIL,SEGURO,ASESOR,COBERTURA,MONTOFRANQUICIA,MARCA,MODELO,ANIO,PRESUPUESTADA from [PROFORMAS] where ID_PRO=@ID_PRO", oConexion)
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_PRO", IdRegistroActual)
                    oDataAdapter.Fill(tbl)
                End Using
            End Using
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("Proformas_Load", Err.Number, ex.Message, True, False)
        End Try
        ' With no matching row, every box is left as it was and Referencia stays empty.
        If tbl.Rows.Count = 0 Then Exit Sub

        Dim dr As DataRow = tbl.Rows(0)
        Referencia = dr("REFERENCIA").ToString
        txtReferencia.Text = Referencia
        txtPatente.Text = dr("PATENTE").ToString
        txtFechaSolicitud.Text = FORMATEAR(dr("FECHA_PRO"), "dd/MM/yyyy HH:mm")
        txtFechaRecepcion.Text = FORMATEAR(dr("FECHA_RECEP"), "dd/MM/yyyy HH:mm")
        txtInteresado.Text = dr("INTERESADO").ToString
        txtTelefonos.Text = dr("TELEFONOS").ToString
        txtEmail.Text = dr("EMAIL").ToString
        txtSeguro.Text = dr("SEGURO").ToString
        txtAsesor.Text = dr("ASESOR").ToString
        txtCobertura.Text = dr("COBERTURA").ToString
        txtFranquicia.Text = FORMATEAR(dr("MONTOFRANQUICIA"), "##,##0.00")
        txtMarca.Text = dr("MARCA").ToString
        txtModelo.Text = dr("MODELO").ToString
        txtAnio.Text = dr("ANIO").ToString
        ' A null PRESUPUESTADA counts as not quoted, and any nonzero value counts as quoted.
        CheckEditPRESUPUESTADA.Checked = (Not IsDBNull(dr("PRESUPUESTADA")) AndAlso CInt(dr("PRESUPUESTADA")) <> 0)
    End Sub

    ''' <summary>
    ''' Nulls become an empty box instead of reaching Format. For example, 12345.5 with "##,##0.00"
    ''' gives 12,345.50, with separators taken from the current culture.
    ''' </summary>
    Private Function FORMATEAR(ByVal Valor As Object, ByVal Formato As String) As String
        If IsDBNull(Valor) Then Return ""
        Return Format(Valor, Formato)
    End Function

    ''' <summary>
    ''' Writes only the PRESUPUESTADA flag, as 1 or 0, back to the row of IdRegistroActual. The form
    ''' closes only when the update did not throw, so after an error the user stays on the form and
    ''' can retry.
    ''' </summary>
    Private Sub GUARDAR()
        Try
            Using cnn As New SqlConnection(CadenaConexionSQLWindows)
                Using cmd As New SqlCommand("update [PROFORMAS] set PRESUPUESTADA=@PRESUPUESTADA where ID_PRO=@ID_PRO", cnn)
                    cmd.Parameters.AddWithValue("@PRESUPUESTADA", If(CheckEditPRESUPUESTADA.Checked, 1, 0))
                    cmd.Parameters.AddWithValue("@ID_PRO", IdRegistroActual)
                    cnn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("Proformas.GUARDAR", Err.Number, ex.Message, True, False)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' DescargaProformas stores the photos of a proforma in the folder PRO\REFERENCIA under the
    ''' images path (P_IMG). ProformaFotos shows VerFotos(1) to VerFotos(VerNroFotoMax), at most 10.
    ''' </summary>
    Private Sub VER_FOTOS()
        ' P_IMG is joined directly to "PRO\", so its value must end with a path separator for the
        ' folder to resolve.
        Dim Carpeta As String = PARAMETRO_SISTEMA("P_IMG") & "PRO\" & Referencia & "\"
        Dim Cantidad As Integer = 0
        ' Testing Referencia first keeps the search out of the bare PRO\ folder when no reference
        ' was loaded.
        If Referencia <> "" AndAlso Directory.Exists(Carpeta) Then
            For Each Archivo As String In Directory.GetFiles(Carpeta)
                ' Slot 0 of VerFotos is never filled, and index Length - 1 is the last one used.
                ' With an array of length 11, at most 10 files are taken, in the order GetFiles
                ' returns them.
                If Cantidad = VerFotos.Length - 1 Then Exit For
                Cantidad += 1
                VerFotos(Cantidad) = Archivo
            Next
        End If

        If Cantidad = 0 Then
            XtraMessageBox.Show("La proforma no tiene fotos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' ProformaFotos reads VerNroFoto and VerNroFotoMax, so both are set before the dialog
        ' opens. Starting at 1 matches the first filled slot.
        VerNroFoto = 1
        VerNroFotoMax = Cantidad
        ProformaFotos.ShowDialog()
        ' Disposing the default instance after the dialog closes makes the next access to
        ' ProformaFotos create a new form.
        ProformaFotos.Dispose()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their caption text. The F11 and F12 captions run the same actions
        ' as the keys in Proformas_KeyDown.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "Fotos"
                VER_FOTOS()
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
