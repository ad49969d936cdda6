' Holds the form's electronic-invoicing helpers: opening the cancellation dialog, checking the
' customer current account for references numbered all zeros, building the barcode string for the
' current voucher, and checking that recent voucher numbers on one booklet run without gaps. Both
' checks return True at once in supplier mode (EsProveedor), and CONTROL_NUMERACION also does so
' for manual invoicing. When a check fails it shows a message and returns False.
' OBTENER_CODIGO_BARRAS2 reads txtTC, txtLETRA, txtNroTalonario and the CP row for
' IdNexoItemLocal, and writes its result into the shared COD_BARRAS_FE field.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Management
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports DevExpress.XtraScheduler


Imports VB = Microsoft.VisualBasic
Imports SCHEDULE = DevExpress.XtraScheduler
Imports Dt = System.Data

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnCancelaCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelaCP.Click
        ' The selected entity reaches the modal dialog only through the shared global msIdCP, so
        ' it is set before ShowDialog.
        USR_VariablesGlobalesProyecto.msIdCP = GridLookUpEditEntidades.EditValue
        With CancelacionesFCE
            .ShowDialog()
            .Close()
        End With
    End Sub

#Region " FACTURACIÓN ELECTRÓNICA... "
    ''' <summary>
    ''' A reference such as 'FCE-0003-00000000' on a customer row (PROVEEDOR_B=0) counts as an
    ''' incoherence, and one match is enough to block with False.
    ''' </summary>
    Private Function CONTROL_CTACTE() As Boolean
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            Return True
        End If
        If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CTACTE] where PROVEEDOR_B=0 AND REFERENCIA LIKE '%-00000000'" & _
                                     " AND (REFERENCIA LIKE 'FCC-%' or REFERENCIA LIKE 'FCE-%' or REFERENCIA LIKE 'NCC-%' or" & _
                                     " REFERENCIA LIKE 'NCE-%' or REFERENCIA LIKE 'NDC-%' or REFERENCIA LIKE 'NDE-%' )") > 0 Then
            XtraMessageBox.Show("Se encontró una incoherencia de numeración en cuenta corriente, comuníquese con el administrador para solucionar el inconveniente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    Sub OBTENER_CODIGO_BARRAS2(ByVal Cuit As Double, ByVal TipoComprobante As Integer, ByVal PuntoVenta As Integer)
        ' Cleared first so that a voucher with no CAE expiry date ends with an empty code rather
        ' than the previous voucher's code.
        COD_BARRAS_FE = ""

        'OBTENER LOS TRES PRIMEROS DIGITOS DE LA CONSTANTE DE ACUERDO A EL TIPO DE COMPROBANTE"
        Dim CONSTANTE_TC As String = ""
        ' The text must match exactly here, since it is not trimmed. A type or letter not listed
        ' leaves CONSTANTE_TC empty, and the codes that are listed reach MASCARA_CEROS with width
        ' 3.
        Select Case txtTC.Text

            Case "FCE Factura"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "201"
                    Case "B"
                        CONSTANTE_TC = "206"
                    Case "C"
                        CONSTANTE_TC = "211"
                End Select

            Case "FCE Nota de Débito"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "202"
                    Case "B"
                        CONSTANTE_TC = "207"
                    Case "C"
                        CONSTANTE_TC = "212"
                End Select

            Case "FCE Nota de Crédito"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "203"
                    Case "B"
                        CONSTANTE_TC = "208"
                    Case "C"
                        CONSTANTE_TC = "213"
                End Select

            Case "Factura"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "01"
                    Case "B"
                        CONSTANTE_TC = "06"
                    Case "C"
                        CONSTANTE_TC = "11"
                    Case "E"
                        CONSTANTE_TC = "19"
                    Case "M"
                        CONSTANTE_TC = "51"
                End Select

            Case "Nota de Débito"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "02"
                    Case "B"
                        CONSTANTE_TC = "07"
                    Case "C"
                        CONSTANTE_TC = "12"
                    Case "E"
                        CONSTANTE_TC = "20"
                    Case "M"
                        CONSTANTE_TC = "52"
                End Select

            Case "Nota de Crédito"
                Select Case txtLETRA.Text
                    Case "A"
                        CONSTANTE_TC = "03"
                    Case "B"
                        CONSTANTE_TC = "08"
                    Case "C"
                        CONSTANTE_TC = "13"
                    Case "E"
                        CONSTANTE_TC = "21"
                    Case "M"
                        CONSTANTE_TC = "53"
                End Select
        End Select

        Dim bINI As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        Dim FECHA_VTO_CAE As String = ""
        FECHA_VTO_CAE = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "FECHA_CAE", IdNexoItemLocal, False)
        ' An empty value or "..." means no date; any other value must parse with CDate and is
        ' rewritten as yyyyMMdd.
        If FECHA_VTO_CAE = "" Or FECHA_VTO_CAE = "..." Then FECHA_VTO_CAE = "" Else FECHA_VTO_CAE = Format(CDate(FECHA_VTO_CAE), "yyyyMMdd")
        Dim CAE As String = ""
        CAE = USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "CAE", IdNexoItemLocal, False)

        bINI = Nothing
        ' Without an expiry date no code is built, even if a CAE is stored.
        If FECHA_VTO_CAE = "" Then
            COD_BARRAS_FE = ""
        Else
            ' The parts are joined in this fixed order: the system CUIT with its dashes removed,
            ' the voucher code at width 3, the booklet number at width 5, the CAE, and then the
            ' expiry date.
            COD_BARRAS_FE = Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "") & _
                USR_SQL.MASCARA_CEROS(CONSTANTE_TC, 3) & _
                USR_SQL.MASCARA_CEROS(txtNroTalonario.Text, 5) & _
                CAE & _
                FECHA_VTO_CAE
            ' The check digit is computed over the whole string built so far and appended at its
            ' end.
            COD_BARRAS_FE = COD_BARRAS_FE & KRN_FacturacionElectronica.COMPONER_DIGITO_VERIFICADOR_CAE(COD_BARRAS_FE)
        End If
        ' Integer and real division differ only for odd lengths; a length of 41 gives 20 against
        ' 20.5.
        If Len(COD_BARRAS_FE) \ 2 <> Len(COD_BARRAS_FE) / 2 Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Checks only CP rows from the last ten days that share the form's voucher type, letter and
    ''' booklet. Those rows are read in NRO order, and each number must be exactly one more than the
    ''' one before it.
    ''' </summary>
    Private Function CONTROL_NUMERACION() As Boolean
        Dim NRO_ESPERADO As Integer
        Dim NRO_LEIDO As String

        NRO_ESPERADO = 0
        If USR_VariablesGlobalesProyecto.mbFacManual = True Or USR_VariablesGlobalesProyecto.EsProveedor = True Then
            Return True
        End If
        ''OBTENER LOS TRES PRIMEROS DIGITOS DE LA CONSTANTE DE ACUERDO A EL TIPO DE COMPROBANTE"
        Dim CONSTANTE_TC As String = ""
        ' The form's type text is mapped to a short code, and that code is looked up in TIPO
        ' COMPROBANTES to get the ID_TC used in the query.
        Select Case Me.txtTC.Text.Trim

            Case "Factura"
                CONSTANTE_TC = "FC"
            Case "Nota de Crédito"
                CONSTANTE_TC = "NC"
            Case "Nota de Débito"
                CONSTANTE_TC = "ND"

            Case "FCE Factura"
                CONSTANTE_TC = "FCE"
            Case "FCE Nota de Crédito"
                CONSTANTE_TC = "NCE"
            Case "FCE Nota de Débito"
                CONSTANTE_TC = "NDE"

            Case Else
                XtraMessageBox.Show("El tipo de comprobante es incorrecto, Comunicarse con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Returning Nothing from a Boolean function yields False, so an unknown type
                ' blocks like a failed check.
                Return Nothing
        End Select
        Dim RET_ID_TC As String = USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "TC", "ID_TC", CONSTANTE_TC, True)

        Dim connection As SqlConnection = Nothing
        Dim sqlReader As SqlDataReader
        Dim sqlCommand As SqlCommand
        Try
            connection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            sqlCommand = New SqlCommand
            connection.Open()
            sqlCommand = New SqlCommand("select * from [CP] where FECHA >=@FECHA AND ID_TC=@ID_TC AND PROVEEDOR_B=0 AND LETRA=@LETRA AND TALONARIO=@TALONARIO ORDER BY NRO,ID_CP", connection)
            ' The window is ten days before the server's date, so gaps in older vouchers are not
            ' seen.
            sqlCommand.Parameters.AddWithValue("@FECHA", DateAdd(DateInterval.Day, -10, FG.DEVOLVER_FECHA_SERVER(False)))
            sqlCommand.Parameters.AddWithValue("@ID_TC", RET_ID_TC)
            sqlCommand.Parameters.AddWithValue("@LETRA", Me.txtLETRA.Text)
            ' CInt throws on a non-numeric booklet; the Catch reports it and the function returns
            ' False.
            sqlCommand.Parameters.AddWithValue("@TALONARIO", CInt(Me.txtNroTalonario.Text))
            sqlReader = sqlCommand.ExecuteReader()
            ' The first row sets the baseline and every later row must equal the previous number
            ' plus one. A duplicate fails too: with 16 and 16, the second row is expected to be
            ' 17. With no rows the loop is skipped and the result is True.
            While sqlReader.Read()
                NRO_LEIDO = sqlReader("NRO").ToString
                If NRO_ESPERADO = 0 Then
                    NRO_ESPERADO = NRO_LEIDO
                Else
                    NRO_ESPERADO = NRO_ESPERADO + 1
                End If
                If NRO_ESPERADO <> NRO_LEIDO Then
                    ' The connection is closed before the modal message, so it is not held open
                    ' while the user reads it.
                    connection.Close()
                    ' NRO_ESPERADO has already moved past the last good number, so one is taken
                    ' off. In the 15, 16, 18 case the message reports 16.
                    XtraMessageBox.Show("La continuidad de numeración es incorrecta, último registrado " & NRO_ESPERADO - 1 & " , Comunicarse con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End While
            connection.Close()
            Return True
        Catch ex As Exception
            ' The connection may still be Nothing if the constructor threw, hence the check.
            If connection IsNot Nothing Then connection.Close()
            ' The error is reported through PROCESAR_ERROR, and the Return Nothing below makes the
            ' result False.
            Call KRN_ManejoDeErrores.PROCESAR_ERROR("CONTROL_NUMERACION", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return Nothing
        End Try
    End Function
#End Region

End Class
