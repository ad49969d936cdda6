' Loads a Crystal Reports file named by the public RPT_ fields and, depending on a print mode,
' shows it in the viewer, prints it, exports it to PDF or Excel, or does several of these. Callers
' set the fields and then show the form; the Load handler passes them to ViewReport. ViewReport
' loads the report, can fill an image table, applies named parameters, gives the main report and
' each subreport the same database logon, sets the selection formula and then branches on the
' mode. Every mode except 1 closes the form itself, and closing the form disposes the report. A
' PDF may also get a legend inserted and may be opened afterwards.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Data

Public Class Reportes : Inherits DevExpress.XtraEditors.XtraForm

    Public RPT_Name As String
    Public RPT_FiltroSQL As String
    Public RPT_Parametros As String
    ''' <summary>
    ''' Mode 1 previews, 2 prints through the viewer and closes, 3 prints silently to the configured
    ''' printer, 4 exports a PDF and opens it, 5 and 6 print and export with or without the viewer,
    ''' and 7 exports to Excel. Any other value only loads the report into the viewer.
    ''' </summary>
    Public RPT_ModoImpresion As Integer
    Public RPT_CopiasImpresion As Integer
    Public RPT_Comprobante As String
    ''' <summary>
    ''' ViewReport reads this field directly, not through a parameter, and modes 3 to 6 reset it to
    ''' False, so a caller must set it again before each report.
    ''' </summary>
    Public RPT_ViaPDF As Boolean = False
    Public RPT_PathPDF As String
    ''' <summary>
    ''' When True, ViewReport feeds the report's TMP_PIC table a one-row table holding an image
    ''' file's bytes.
    ''' </summary>
    Public RPT_QR As Boolean = False
    Public RPT_PATH_XLS As String = ""
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    'add TABLELOGONINFO para cuando ejecutás un report por MSACCESS
    'add REPORTDOCUMENT para cuando ejecutás dentro de un report principal un subreport
    'AGREGAR EN DISENO QE EN PROPIEDADES DE SECCIONES Y SUBREPORTES EL AREA DEBE TENER VISIBLE EN TRUE
    Friend Function ViewReport(ByVal sReportName As String, Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "", Optional ByVal ModoImpresion As Integer = 1, Optional ByVal RPT_CopiasImpresion As Integer = 1, Optional ByVal RPT_PathPDF As String = "", Optional ByVal RPT_QR As Boolean = False, Optional ByVal RPT_PATH_XLS As String = "") As Boolean
        Dim mParameterDiscreteValue As New ParameterDiscreteValue
        Dim mReporte As New ReportDocument  'armo el report afuera para poder hacerle el dispose al salir
        Dim mLogon As New TableLogOnInfo
        Dim mparameterValues As ParameterValues
        Dim i As Integer, x As Integer
        Dim miParamArray() As String
        Dim miParamArrayInterno() As String
        Dim oRPTSub As New ReportDocument
        Dim oSubReport As SubreportObject
        Dim xArea As CrystalDecisions.CrystalReports.Engine.Section
        Try
            mReporte.Load(sReportName)
            ' The table has an auto-increment id starting at 0 and a byte-array column, so the
            ' single row gets id 0 and the image bytes.
            If RPT_QR Then
                Dim tbl As New DataTable("prueba")
                tbl = New DataTable("prueba")
                With tbl
                    Dim pk_col As New DataColumn
                    With pk_col
                        .ColumnName = "id"
                        .DataType = GetType(System.Int32)
                        .AutoIncrement = True
                        .AutoIncrementSeed = 0
                        .AutoIncrementStep = 1
                    End With
                    .Columns.Add(pk_col)
                    Dim currentColumn As New DataColumn()
                    With currentColumn
                        .ColumnName = "pic"
                        .DataType = GetType(Byte())
                    End With
                    .Columns.Add(currentColumn)
                End With
                tbl.WriteXmlSchema("C:\SistemasObrinia\LanraTro\qr.xsd")
                Dim datarow As DataRow = tbl.NewRow
                datarow("pic") = GetImageData("C:\SistemasObrinia\LanraTro\qr.jpg")
                tbl.Rows.Add(datarow)
                tbl.AcceptChanges()
                ' If the report has no TMP_PIC table, this lookup throws and the outer Catch
                ' reports it.
                mReporte.Database.Tables("TMP_PIC").SetDataSource(tbl)
            End If

            i = CInt(mReporte.DataDefinition.ParameterFields.Count)
            ' A report whose only parameter has a dot in its name is treated as having no
            ' parameters, so the param string is ignored.
            If i = 1 AndAlso InStr(mReporte.DataDefinition.ParameterFields(0).ParameterFieldName, ".", vbTextCompare) > 0 Then
                i = 0
            End If
            ' The string has the form NAME=value&NAME=value. Each piece is split on "=" and only
            ' the first two parts are used, so "A=1&B=x=y" sets A to "1" and B to "x". A piece
            ' without "=" is skipped, and a value containing "&" is broken into separate pieces.
            If i > 0 And Trim(param) <> "" Then
                miParamArray = param.Split("&")
                For i = 0 To UBound(miParamArray)
                    If InStr(miParamArray(i), "=") > 0 Then
                        miParamArrayInterno = miParamArray(i).Split("=")
                        mParameterDiscreteValue.Value = miParamArrayInterno(1)
                        ' The name must match a report parameter, or Item throws and the whole
                        ' report fails through the outer Catch.
                        mparameterValues = mReporte.DataDefinition.ParameterFields.Item(miParamArrayInterno(0)).CurrentValues
                        mparameterValues.Add(mParameterDiscreteValue)
                        mReporte.DataDefinition.ParameterFields.Item(miParamArrayInterno(0)).ApplyCurrentValues(mparameterValues)
                    End If
                Next
            End If
            mLogon.ConnectionInfo.UserID = USR_VariablesGlobalesProyecto.UserSQL
            mLogon.ConnectionInfo.Password = USR_VariablesGlobalesProyecto.PasswordSQL
            ' The server name is a DSN file inside the program folder, and the database name is
            ' fixed.
            mLogon.ConnectionInfo.ServerName = USR_VariablesGlobalesProyecto.PathPRG & "config2K5.dsn"
            mLogon.ConnectionInfo.DatabaseName = "LanraTro"

            For i = 0 To mReporte.Database.Tables.Count - 1
                mReporte.Database.Tables(i).ApplyLogOnInfo(mLogon)
            Next

            ' Walks every object of every section; each subreport is opened and given the same
            ' logon as the main report's tables.
            For i = 0 To mReporte.ReportDefinition.Sections.Count - 1
                For x = 0 To mReporte.ReportDefinition.Sections(i).ReportObjects.Count - 1
                    xArea = mReporte.ReportDefinition.Sections(i)

                    'subreports:
                    If xArea.ReportObjects(x).Kind = ReportObjectKind.SubreportObject Then

                        oSubReport = xArea.ReportObjects(x)
                        oRPTSub = oSubReport.OpenSubreport(oSubReport.SubreportName)

                        Dim z As Integer = 0
                        For z = 0 To oRPTSub.Database.Tables.Count - 1
                            oRPTSub.Database.Tables(z).ApplyLogOnInfo(mLogon)
                            oRPTSub.Database.Tables(z).ApplyLogOnInfo(mLogon)
                        Next
                    End If
                Next
            Next
            ' An empty formula leaves the selection stored in the report file.
            If sSelectionFormula.Length > 0 Then
                mReporte.RecordSelectionFormula = sSelectionFormula
            End If
            ' Clearing the source first makes the viewer take the new document even if it held one
            ' before.
            Me.rptViewer.ReportSource = Nothing
            Me.rptViewer.ReportSource = mReporte

            Select Case ModoImpresion
                Case 1 ' Vista Previa
                    rptViewer.Show()

                Case 2 ' Directo a Impresora
                    rptViewer.PrintReport()
                    Me.Close()
                Case 3 'Directo a impresión sin mostrar nada
                    ' "Predeterminada" gives an empty printer name, which uses the default
                    ' printer. "Ninguna" leaves the report's printer as it is. Any other name is
                    ' used as is on the intranet; otherwise it gets the session suffix, so printer
                    ' "Caja" with IDTS 5 becomes "Caja (5 redireccionado)".
                    If KRN_impresion.mImpresionSucursal.NombreImpresora = "Predeterminada" Then
                        mReporte.PrintOptions.PrinterName = ""
                    Else
                        If KRN_impresion.mImpresionSucursal.NombreImpresora <> "Ninguna" Then
                            If USR_VariablesGlobalesProyecto.mbIntranet Then ' si es vpn se imprime la reedireccionada a través de variable de entorno del sistema
                                mReporte.PrintOptions.PrinterName = KRN_impresion.mImpresionSucursal.NombreImpresora
                            Else
                                mReporte.PrintOptions.PrinterName = KRN_impresion.mImpresionSucursal.NombreImpresora & " (" & USR_VariablesGlobalesProyecto.IDTS & " redireccionado)"
                            End If
                        End If
                    End If
                    If RPT_ViaPDF Then
                        Try
                            mReporte.ExportToDisk(ExportFormatType.PortableDocFormat, RPT_PathPDF)
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("Error al generar comprobante PDF, verifique la configuración y reimprima el comprobante.", "Emisión factura electrónica", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
                        End Try
                        ' With a PDF, printing is skipped when the printer is "Ninguna"; without a
                        ' PDF, the report is printed whatever the printer setting.
                        If KRN_impresion.mImpresionSucursal.NombreImpresora <> "Ninguna" Then mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    Else
                        mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    End If
                    RPT_ViaPDF = False
                    Me.Close()
                    Exit Function
                Case 4 'Para crear PDF
                    ' The viewer is shown and hidden at once, so nothing stays on screen while the
                    ' PDF is built.
                    rptViewer.Show()
                    rptViewer.Hide()
                    If RPT_ViaPDF Then
                        Try
                            mReporte.ExportToDisk(ExportFormatType.PortableDocFormat, RPT_PathPDF)
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("Error al generar comprobante PDF, " & ex.Message, "Emisión PDF 0", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
                        End Try
                        ' Runs even when the export failed, because the Catch only shows a message
                        ' and execution continues.
                        InsertarLeyendaMonotributo()
                        If KRN_impresion.mImpresionSucursal.NombreImpresora <> "Ninguna" Then mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    Else
                        mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    End If
                    RPT_ViaPDF = False
                    ' Opens the PDF path even when RPT_ViaPDF was False and no export happened.
                    EjecutoPDF()
                    Me.Close()
                Case 5 'Directo a impresión y ejecuta en pantalla
                    rptViewer.PrintReport()
                    ' In this mode, export and legend errors are swallowed without a message.
                    If RPT_ViaPDF Then
                        Try
                            mReporte.ExportToDisk(ExportFormatType.PortableDocFormat, RPT_PathPDF)
                            InsertarLeyendaMonotributo()
                        Catch ex As Exception ' en este modo de impresion si falla la impresión por alguna razón no es necesario avisar
                            'se sabe que muchas veces falla el PDF o la impresora
                        End Try
                        If KRN_impresion.mImpresionSucursal.NombreImpresora <> "Ninguna" Then mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    Else
                        mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    End If
                    RPT_ViaPDF = False
                    Me.Close()
                Case 6 'Directo a impresión y ejecuta en pantalla
                    If RPT_ViaPDF Then
                        Try
                            mReporte.ExportToDisk(ExportFormatType.PortableDocFormat, RPT_PathPDF)
                            InsertarLeyendaMonotributo()
                        Catch ex As Exception
                        End Try
                        If KRN_impresion.mImpresionSucursal.NombreImpresora <> "Ninguna" Then mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    Else
                        mReporte.PrintToPrinter(RPT_CopiasImpresion, False, 0, 0)
                    End If
                    RPT_ViaPDF = False
                    Me.Close()
                Case 7 'Export a XLS
                    Try
                        ' The form closes only if the export succeeds; on failure nothing is shown
                        ' and the form stays open.
                        mReporte.ExportToDisk(ExportFormatType.ExcelRecord, RPT_PATH_XLS)
                        Me.Close()
                    Catch ex As Exception

                    End Try

            End Select

            Return True
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Function

    'Cerrar el formulario si se presiona la tecla F12
    Private Sub Reportes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Me.Close()
        End Select
    End Sub
    Private Sub Reportes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The report that ViewReport built is closed and disposed with the form, in every mode.
        If TypeOf rptViewer.ReportSource Is ReportDocument Then
            CType(rptViewer.ReportSource, ReportDocument).Close()
            CType(rptViewer.ReportSource, ReportDocument).Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Runs the report on Load, so all RPT_ fields must be set before Show or ShowDialog.
    ''' </summary>
    Private Sub Reportes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ViewReport(RPT_Name, RPT_FiltroSQL, RPT_Parametros, RPT_ModoImpresion, RPT_CopiasImpresion, RPT_PathPDF, RPT_QR, RPT_PATH_XLS)
    End Sub

    Public Sub PrintReport(ByVal printerName As String)

    End Sub
    ' con esta función devuelvo en forma de array de bytes el contenido del archivo de la imagen que quiero cargar 
    ' como parámetro le paso el nombre del mismo
    Private Function GetImageData(ByVal cFileName As String) As Byte()
        Dim mFs As New FileStream(cFileName, FileMode.Open, FileAccess.Read)
        Dim mBinaryR As New BinaryReader(mFs)
        ' Reads the whole file in one call, with an array sized from the stream length.
        Return mBinaryR.ReadBytes(Convert.ToInt32(mBinaryR.BaseStream.Length))
    End Function
    ''' <summary>
    ''' Acts only while the ComprobantesItem form is open and the FAC_MON system parameter is "S".
    ''' It then looks up the client's IVA condition and inserts the legend into the PDF at
    ''' RPT_PathPDF.
    ''' </summary>
    Private Sub InsertarLeyendaMonotributo()
        If EstaAbierto(ComprobantesItem) Then
            ' para saber si está habilitado insertar la leyenda del régimen de transparencia ley 27618
            Dim tipo_f_v As String
            Dim tx As String
            tipo_f_v = PARAMETRO_SISTEMA("FAC_MON")
            If tipo_f_v = "S" Then   ' esta activado insertar leyendas del monotributo
                ' ver si el cliente es monotributo
                tx = DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Cliente' AND ENTIDAD_COMPLETA='" & Replace(ComprobantesItem.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")

                ' The legend goes in only when the company is "Responsable Inscripto" and the
                ' client is "Monotributo"; other combinations leave the PDF unchanged.
                If (msIvaEmpresa = "Responsable Inscripto" And tx = "Monotributo") Then

                    Call INSERTAR_TEXTO_PDF_LEY_27618(RPT_PathPDF)
                End If
            End If
        Else
            ' SI está cerrado ya el form se hace así
            ' supongo que no llega a esta instancia
        End If
    End Sub
    '  SUBRUTINAS DE REPORTES
    Private Sub EjecutoPDF()     ' 08-02-2018   ejecuta el programa leector de PDF
        Dim processInfo As System.Diagnostics.ProcessStartInfo

        Try

            processInfo = New System.Diagnostics.ProcessStartInfo()
            ' With shell execute, the PDF opens in whatever program the system associates with the
            ' file; any failure shows a message instead of throwing.
            processInfo.UseShellExecute = True
            processInfo.FileName = RPT_PathPDF
            System.Diagnostics.Process.Start(processInfo)
            processInfo = Nothing

        Catch exError As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Error al visualizar el comprobante PDF, verifique la configuración y reimprima el comprobante.", "Reemisión factura electrónica", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
        End Try

    End Sub

End Class
