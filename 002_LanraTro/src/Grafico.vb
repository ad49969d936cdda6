' A DevExpress form that draws one statistics chart chosen by the shared NroGraficoEstadistico
' value. On Load, one of two builder functions queries the [VISTA OT] view over the range
' DesdeEstadistico to HastaEstadistico. Each builder fills a single series, puts it in place of
' the chart's series, and sets the labels and title. The builder's Boolean result decides whether
' the chart stays visible.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports System.Data.SqlClient

Public Class Grafico

    ''' <summary>
    ''' The buttons are told apart by caption text, so only a button captioned exactly "Volver"
    ''' closes the form, and any other caption does nothing.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim sCaption As String = e.Button.Caption
        Select Case sCaption
            Case "Volver"
                Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' A value of 1 picks panels per painter and 2 picks Taltedex days per chapista. Any other
    ''' value leaves the chart as designed. A builder that fails returns False, which hides the
    ''' chart.
    ''' </summary>
    Private Sub Grafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Select Case NroGraficoEstadistico
            Case 1
                Me.ChartControlGRAFICO.Visible = PAÑOS_POR_PINTOR()
            Case 2
                Me.ChartControlGRAFICO.Visible = DIAS_TALTEDEX_POR_PINTOR()
        End Select
    End Sub

    ''' <summary>
    ''' Returns True once the chart is built. On any error it reports through PROCESAR_ERROR and
    ''' returns False.
    ''' </summary>
    Function PAÑOS_POR_PINTOR() As Boolean
        Dim oCnn As SqlConnection = Nothing
        Try
            'ABRIMOS LA CONEXION
            Dim series As New Series("Series 2", CType(43, ViewType))
            oCnn = New SqlConnection(CadenaConexionSQLWindows)
            Dim Command As New SqlCommand
            oCnn.Open()

            Dim dr As SqlDataReader
            ' SUM adds up the panels of the orders: orders with 2 and 3 panels give 5. Both date
            ' bounds are inclusive.
            Command = New SqlCommand("select PINTOR,SUM (NRO_PAÑOS) AS PAÑOS from [VISTA OT] where FECHA >=@Desde" _
                                     & " and FECHA <=@Hasta GROUP BY PINTOR order by PINTOR", oCnn)
            Command.Parameters.AddWithValue("@Desde", DesdeEstadistico)
            Command.Parameters.AddWithValue("@Hasta", HastaEstadistico)

            dr = Command.ExecuteReader()

            ' With no rows in the range the series stays empty, but the function still returns
            ' True, so an empty chart is shown.
            If dr.HasRows Then
                While dr.Read
                    ' Each row becomes one point, with the painter as the argument and the summed
                    ' panels as the value; the ORDER BY fixes the left-to-right order.
                    series.Points.Add(New SeriesPoint(dr("PINTOR"), dr("PAÑOS")))
                End While
            End If
            oCnn.Close()

            ' Clearing first makes Series(0) below refer to the series just added.
            ChartControlGRAFICO.Series.Clear()
            ChartControlGRAFICO.Series.AddRange(New Series() {series})

            ChartControlGRAFICO.Series(0).PointOptions.ValueNumericOptions.Format = CType(4, NumericFormat)
            ' Precision 0 shows the totals as whole numbers.
            ChartControlGRAFICO.Series(0).PointOptions.ValueNumericOptions.Precision = 0
            ChartControlGRAFICO.Series(0).PointOptions.PointView = PointView.ArgumentAndValues
            ' The dates go on a new line after the text and use the short date pattern.
            ChartControlGRAFICO.Titles(0).Text = "Paños por Pintor asignados del " & vbLf _
                               & vbCr _
                               & Format(DesdeEstadistico, "short date") & " hasta el " & Format(HastaEstadistico, "short date")
            Return True
        Catch
            ' Err still holds the caught error here and is cleared after reporting. The connection
            ' is disposed only if it was created, since the failure can happen before the
            ' assignment.
            PROCESAR_ERROR("PAÑOS_POR_PINTOR", Err.Number, Err.Description, True, False)
            Err.Clear()
            If oCnn IsNot Nothing Then oCnn.Dispose()
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Follows the same steps as PAÑOS_POR_PINTOR, but it groups by CHAPISTA and sums
    ''' DIAS_TALTEDEX.
    ''' </summary>
    Function DIAS_TALTEDEX_POR_PINTOR() As Boolean
        Dim oCnn As SqlConnection = Nothing
        Try
            'ABRIMOS LA CONEXION
            Dim series As New Series("Series 2", CType(43, ViewType))
            oCnn = New SqlConnection(CadenaConexionSQLWindows)
            Dim Command As New SqlCommand
            oCnn.Open()

            Dim dr As SqlDataReader
            ' SUM gives the total days of the orders: orders with 2, 5 and 1 days
            ' add up to 8.
            Command = New SqlCommand("select CHAPISTA,ISNULL(SUM (DIAS_TALTEDEX),0) AS DIAS from [VISTA OT] where FECHA >=@Desde" _
                                     & " and FECHA <=@Hasta GROUP BY CHAPISTA order by CHAPISTA", oCnn)
            Command.Parameters.AddWithValue("@Desde", DesdeEstadistico)
            Command.Parameters.AddWithValue("@Hasta", HastaEstadistico)

            dr = Command.ExecuteReader()

            If dr.HasRows Then
                While dr.Read
                    series.Points.Add(New SeriesPoint(dr("CHAPISTA"), dr("DIAS")))
                End While
            End If
            oCnn.Close()

            ChartControlGRAFICO.Series.Clear()
            ChartControlGRAFICO.Series.AddRange(New Series() {series})

            ChartControlGRAFICO.Series(0).PointOptions.ValueNumericOptions.Format = CType(4, NumericFormat)
            ChartControlGRAFICO.Series(0).PointOptions.ValueNumericOptions.Precision = 0
            ChartControlGRAFICO.Series(0).PointOptions.PointView = PointView.ArgumentAndValues
            ChartControlGRAFICO.Titles(0).Text = "Días de Taltedex por Chapista asignados del " & vbLf _
                               & vbCr _
                               & Format(DesdeEstadistico, "short date") & " hasta el " & Format(HastaEstadistico, "short date")
            Return True
        Catch
            ' The error is reported under this function's own name.
            PROCESAR_ERROR("DIAS_TALTEDEX_POR_PINTOR", Err.Number, Err.Description, True, False)
            Err.Clear()
            If oCnn IsNot Nothing Then oCnn.Dispose()
            Return False
        End Try


    End Function


End Class
