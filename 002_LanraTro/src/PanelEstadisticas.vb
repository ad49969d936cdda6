' Charts daily counts of budgets (PRE table) and work orders (OT table) between two dates picked
' on the panel. The Consultar button picks a generator by the selected tab's caption. Each
' generator opens its own connection, runs a grouped count query and builds one stacked-area
' series of day/count points. It then replaces the chart's series and retitles the chart, and its
' Boolean result sets the chart's visibility. The two OT buttons pass a chart number and the same
' date range to the Grafico form through shared variables, which must be set before it is shown.
Imports System.Data.SqlClient
Imports KRN_ManejoDeErrores
Imports KRN_FuncionesGenerales
Imports DevExpress.XtraEditors.Controls

Public Class PanelEstadisticas


    Private Sub PanelEstadisticas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objFGRL As New FuncionesGenerales

        ' Both pickers start at the server date, so the default range is a single day.
        DateControlDESDE.DateTime = objFGRL.DEVOLVER_FECHA_SERVER(False)

        DateControlHASTA.DateTime = objFGRL.DEVOLVER_FECHA_SERVER(False)


        objFGRL = Nothing
    End Sub

 
    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        ' The match is on the tab caption text, so a caption that fits no Case leaves both charts
        ' untouched.
        Select Case XtraTabControl1.SelectedTabPage.Text
            Case "Presupuestos"
                ' A failed generation returns False and hides the chart rather than showing stale
                ' data.
                ChartControl1.Visible = GENERAR_PRE_DESDE_HASTA()
            Case "Ordenes de Trabajo"
                ChartControl2.Visible = GENERAR_OT_DESDE_HASTA()
        End Select
    End Sub

#Region "PROCEDIMIENTOS"

    Function GENERAR_PRE_DESDE_HASTA() As Boolean

        Try


            Dim MISERIEPRE As New DevExpress.XtraCharts.Series("Series 2", DevExpress.XtraCharts.ViewType.StackedArea)

            Dim CONEXIONPRE As SqlConnection
            CONEXIONPRE = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            Dim COMANDOPRE As SqlCommand = New SqlCommand

            Using CONEXIONPRE
                CONEXIONPRE.Open()

                ' Both bounds are inclusive, and grouping is by the stored FECHA value, so each
                ' distinct value yields one row, ordered ascending.
                COMANDOPRE = New SqlCommand("select FECHA,COUNT (FECHA) AS PRESUPUESTOS from [PRE] where FECHA >=@DESDE and FECHA <=@HASTA GROUP BY FECHA order by FECHA", CONEXIONPRE)
                COMANDOPRE.Parameters.AddWithValue("@DESDE", DateControlDESDE.DateTime)
                COMANDOPRE.Parameters.AddWithValue("@HASTA", DateControlHASTA.DateTime)
                Dim RESULTADOSPRE As SqlDataReader

                RESULTADOSPRE = COMANDOPRE.ExecuteReader()

                ' With no rows the series stays empty, yet the chart is still rebuilt and True is
                ' returned.
                If RESULTADOSPRE.HasRows Then
                    While RESULTADOSPRE.Read()
                        ' The point label is the first five characters of the short date, e.g.
                        ' 25/03/2024 becomes "25/03" under a day/month culture. The year is
                        ' dropped, so the same day in different years gets the same label.
                        MISERIEPRE.Points.Add(New DevExpress.XtraCharts.SeriesPoint(Mid(Format(CDate(RESULTADOSPRE("FECHA")), "short date"), 1, 5), RESULTADOSPRE("PRESUPUESTOS")))
                    End While
                End If

            End Using

            ' Clearing first makes each query replace the previous series instead of stacking onto
            ' it.
            ChartControl1.Series.Clear()
            ChartControl1.Series.AddRange(New DevExpress.XtraCharts.Series() {MISERIEPRE})
            ChartControl1.Series(0).View.Color = Color.DeepSkyBlue
            ChartControl1.Legend.Visible = False
            ' This expects the chart to already hold at least one title; otherwise the exception
            ' goes to the Catch block.
            DirectCast(ChartControl1.Titles(0), DevExpress.XtraCharts.ChartTitle).Text = "Presupuestos cargados del " & Format(DateControlDESDE.DateTime, "short date") & " hasta el " & Format(DateControlHASTA.DateTime, "short date")

            Return True
        Catch
            ' Logs the failure under the routine's name with the Err number and description, then
            ' clears Err and returns False.
            PROCESAR_ERROR("GENERAR_PRE_DESDE_HASTA", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same steps as the budget chart, but counting rows of the OT table into ChartControl2 with
    ''' its own colour and title.
    ''' </summary>
    Function GENERAR_OT_DESDE_HASTA() As Boolean

        Try


            Dim MISERIEPRE As New DevExpress.XtraCharts.Series("Series 2", DevExpress.XtraCharts.ViewType.StackedArea)

            Dim CONEXIONPRE As SqlConnection
            CONEXIONPRE = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

            Dim COMANDOPRE As SqlCommand = New SqlCommand

            Using CONEXIONPRE
                CONEXIONPRE.Open()

                COMANDOPRE = New SqlCommand("select FECHA,COUNT (FECHA) AS OT from [OT] where FECHA >=@DESDE and FECHA <=@HASTA GROUP BY FECHA order by FECHA", CONEXIONPRE)
                COMANDOPRE.Parameters.AddWithValue("@DESDE", DateControlDESDE.DateTime)
                COMANDOPRE.Parameters.AddWithValue("@HASTA", DateControlHASTA.DateTime)
                Dim RESULTADOSPRE As SqlDataReader

                RESULTADOSPRE = COMANDOPRE.ExecuteReader()

                If RESULTADOSPRE.HasRows Then
                    While RESULTADOSPRE.Read()
                        MISERIEPRE.Points.Add(New DevExpress.XtraCharts.SeriesPoint(Mid(Format(CDate(RESULTADOSPRE("FECHA")), "short date"), 1, 5), RESULTADOSPRE("OT")))
                    End While
                End If

            End Using

            ChartControl2.Series.Clear()
            ChartControl2.Series.AddRange(New DevExpress.XtraCharts.Series() {MISERIEPRE})

            ChartControl2.Series(0).View.Color = Color.FromArgb(128, 128, 255)

            ChartControl2.Legend.Visible = False
            DirectCast(ChartControl2.Titles(0), DevExpress.XtraCharts.ChartTitle).Text = "Ordenes cargadas del " & Format(DateControlDESDE.DateTime, "short date") & " hasta el " & Format(DateControlHASTA.DateTime, "short date")

            Return True
        Catch
            PROCESAR_ERROR("GENERAR_OT_DESDE_HASTA", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try

    End Function

#End Region

    Private Sub btnOT01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOT01.Click
        ' Grafico reads these shared values when it is shown, so all three must be set before
        ' ShowDialog.
        NroGraficoEstadistico = 1
        DesdeEstadistico = DateControlDESDE.DateTime
        HastaEstadistico = DateControlHASTA.DateTime
        Grafico.ShowDialog()
        ' Disposing the default instance means the next button click gets a fresh Grafico that
        ' reads the new values.
        Grafico.Dispose()
    End Sub
    Private Sub btnOT02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOT02.Click
        NroGraficoEstadistico = 2
        DesdeEstadistico = DateControlDESDE.DateTime
        HastaEstadistico = DateControlHASTA.DateTime
        Grafico.ShowDialog()
        Grafico.Dispose()
    End Sub
End Class
