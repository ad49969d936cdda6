' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports, not served by
' any registry): shows the pages of its ReportSource, a ReportDocument, one under the other, and
' prints them. The report is read when ReportSource is set, so a database error comes up there.

Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ShowRefreshButton As Boolean
        Public Property ViewTimeSelectionFormula As String = ""

        Private ReadOnly panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown,
                                                             .WrapContents = False, .BackColor = SystemColors.AppWorkspace}
        Private oFuente As Object
        Private contenido As ContenidoReporte
        Private bMostrado As Boolean

        Public Sub New()
            Controls.Add(panel)
        End Sub

        Public Property ReportSource As Object
            Get
                Return oFuente
            End Get
            Set(ByVal value As Object)
                oFuente = value
                contenido = If(TypeOf value Is ReportDocument, CType(value, ReportDocument).Contenido(), Nothing)
                bMostrado = False
                If Visible Then Mostrar()
            End Set
        End Property

        Public Sub PrintReport()
            If TypeOf oFuente Is ReportDocument Then CType(oFuente, ReportDocument).PrintToPrinter(1, False, 0, 0)
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso Not bMostrado Then Mostrar()
        End Sub

        ''' <summary>Draws each A4 page at 100 dots an inch, with half-inch margins.</summary>
        Private Sub Mostrar()
            bMostrado = True
            For Each c As Control In panel.Controls.Cast(Of Control).ToList()
                c.Dispose()
            Next
            If contenido Is Nothing Then Return
            Dim paginas As PaginasReporte = PaginasReporte.Armar(contenido, New Rectangle(50, 50, 727, 1049))
            For i As Integer = 0 To paginas.Cantidad - 1
                panel.Controls.Add(New PictureBox With {.Image = paginas.Hoja(i, New Size(827, 1169), 100), .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(12)})
            Next
        End Sub

    End Class

End Namespace
