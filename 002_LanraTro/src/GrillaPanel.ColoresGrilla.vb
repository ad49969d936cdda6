' Colours the cells of GridView1 as the grid paints them, choosing a rule from the table name in
' USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel and then from the column's FieldName. Date
' columns are compared with FechaActual, numeric columns by their sign, and the Presupuestos
' colours come from the row's hidden RGB and TXTBN values. Each rule sets both BackColor and
' BackColor2 to the same value, so the cell gets a flat fill rather than a gradient.
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

    '-----------------------------------
    'COLORES-DE-GRILLAS
    '-----------------------------------

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        ' The grid raises RowCellStyle once for each visible cell, so this handler is called cell
        ' by cell and its work depends on that cell's column.
        Dim View As GridView = DirectCast(sender, GridView)

        ' Stock rows are shaded by quantity: zero or negative shows light grey with black text,
        ' and anything above zero shows light green with the default text colour.
        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Articulos" Then

            If e.Column.FieldName = "EXISTENCIA_REAL" Then

                Dim Value As String
                ' The display text must parse as a number in the current culture; an empty cell
                ' keeps its default look.
                Value = View.GetRowCellDisplayText(e.RowHandle, View.Columns("EXISTENCIA_REAL"))
                ' Exit Sub leaves the whole handler, which is harmless here because none of the
                ' later blocks apply when the table is Articulos.
                If String.IsNullOrEmpty(Value) Then Exit Sub

                Dim V As Double
                V = CDbl(Value)

                If V <= 0 Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.LightGray
                    e.Appearance.BackColor2 = Color.LightGray
                Else
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.BackColor2 = Color.LightGreen

                End If

            End If
        End If

        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Vencimientos OT" Then

            If e.Column.FieldName = "FECHA_VENC" Then

                Dim Value As String
                Value = View.GetRowCellDisplayText(e.RowHandle, View.Columns("FECHA_VENC"))

                Dim V As DateTime
                V = CDate(Value)

                ' The comparison is on the full DateTime value, so a value is yellow only when it
                ' equals FechaActual exactly, time part included, and otherwise falls to the green
                ' or red branch.
                If V = FechaActual Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.Yellow
                    e.Appearance.BackColor2 = Color.Yellow
                ElseIf V > FechaActual Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.BackColor2 = Color.LightGreen
                ElseIf V < FechaActual Then
                    e.Appearance.ForeColor = Color.White
                    e.Appearance.BackColor = Color.Red
                    e.Appearance.BackColor2 = Color.Red
                End If

            End If

        End If


        ' Seguimientos uses the same past, today and future scheme as Vencimientos OT, but with
        ' softer custom colours.
        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Seguimientos" Then

            If e.Column.FieldName = "FECHA_SEG" Then

                Dim Value As String
                Value = View.GetRowCellDisplayText(e.RowHandle, View.Columns("FECHA_SEG"))

                Dim V As DateTime
                V = CDate(Value)

                If V = FechaActual Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.FromArgb(251, 241, 154)
                    e.Appearance.BackColor2 = Color.FromArgb(251, 241, 154)
                ElseIf V > FechaActual Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.FromArgb(178, 213, 144)
                    e.Appearance.BackColor2 = Color.FromArgb(178, 213, 144)
                ElseIf V < FechaActual Then
                    e.Appearance.ForeColor = Color.White
                    e.Appearance.BackColor = Color.FromArgb(250, 110, 77)
                    e.Appearance.BackColor2 = Color.FromArgb(250, 110, 77)
                End If

            End If



            ' The TITULO column is always highlighted, whatever the row's values.
            If e.Column.FieldName = "TITULO" Then
                e.Appearance.ForeColor = Color.Black
                e.Appearance.BackColor = Color.FromArgb(255, 253, 86)
                e.Appearance.BackColor2 = Color.FromArgb(255, 253, 86)
            End If


            ' The sign runs opposite to the FECHA_SEG rule: a positive DIAS gets the red-orange of
            ' a past date and a negative one the green of a future date, so DIAS = 3 looks like an
            ' overdue follow-up.
            If e.Column.FieldName = "DIAS" Then

                Dim Dias As Integer
                Dias = CInt(View.GetRowCellDisplayText(e.RowHandle, View.Columns("DIAS")))

                If Dias = 0 Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.FromArgb(251, 241, 154)
                    e.Appearance.BackColor2 = Color.FromArgb(251, 241, 154)
                ElseIf Dias < 0 Then
                    e.Appearance.ForeColor = Color.Black
                    e.Appearance.BackColor = Color.FromArgb(178, 213, 144)
                    e.Appearance.BackColor2 = Color.FromArgb(178, 213, 144)
                ElseIf Dias > 0 Then
                    e.Appearance.ForeColor = Color.White
                    e.Appearance.BackColor = Color.FromArgb(250, 110, 77)
                    e.Appearance.BackColor2 = Color.FromArgb(250, 110, 77)
                End If

            End If

        End If


        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Presupuestos" Then
            If e.Column.FieldName = "EP" Then

                ' FromArgb(Integer) reads the stored number as a packed 32-bit ARGB value, with
                ' the top byte as alpha, so the colour is kept exactly as saved.
                Dim v As String = Convert.ToString(View.GetRowCellValue(e.RowHandle, View.Columns("RGB")))
                If v <> "" Then
                    e.Appearance.BackColor = Color.FromArgb(CInt(v))
                    e.Appearance.BackColor2 = Color.FromArgb(CInt(v))
                End If


                ' TXTBN chooses the text colour: a value of 0 gives black, and any other number
                ' gives white.
                Dim ColorTexto As String = Convert.ToString(View.GetRowCellValue(e.RowHandle, View.Columns("TXTBN")))

                If ColorTexto = "" Then
                    ' No text colour stored; keep the default.
                ElseIf CDbl(ColorTexto) = 0 Then
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.ForeColor = Color.White
                End If

            End If


            ' This block has no FieldName check, so it colours every cell in the row. Because it
            ' runs after the EP rule, it overrides that colour when it applies. Reading the form
            ' through My.Forms creates its default instance if it does not exist yet.
            If My.Forms.FiltroGrillaPresupuestos.RadioGroup1.SelectedIndex = 0 Then

                Dim Value As String
                Value = View.GetRowCellDisplayText(e.RowHandle, View.Columns("FECHA_VENC"))

                Dim OT_B As String
                OT_B = Convert.ToString(View.GetRowCellValue(e.RowHandle, View.Columns("OT_B")))

                ' Only rows whose OT_B starts with an uppercase F are checked. For example, "F12"
                ' with a FECHA_VENC before FechaActual turns the whole row dark red, while "A12"
                ' is left unchanged.
                If OT_B.StartsWith("F") Then

                    Dim V As DateTime
                    V = CDate(Value)

                    If V < FechaActual Then
                        e.Appearance.ForeColor = Color.White
                        e.Appearance.BackColor = Color.FromArgb(209, 40, 45)
                        e.Appearance.BackColor2 = Color.FromArgb(209, 40, 45)
                    End If
                End If

            End If
        End If

        ' Or evaluates both comparisons, but only one of them can match for a given table name.
        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "PROFORMAS" Or USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Ot" Then
            If e.Column.FieldName = "PATENTE" Then
                e.Appearance.ForeColor = Color.Black
                e.Appearance.BackColor = Color.FromArgb(254, 180, 81)
                e.Appearance.BackColor2 = Color.FromArgb(254, 180, 81)
            End If
        End If

        ' Inspecciones marks the PATENTE column with the same orange used for PROFORMAS and Ot.
        If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Inspecciones" Then
            If e.Column.FieldName = "PATENTE" Then
                e.Appearance.ForeColor = Color.Black
                e.Appearance.BackColor = Color.FromArgb(254, 180, 81)
                e.Appearance.BackColor2 = Color.FromArgb(254, 180, 81)
            End If
        End If

    End Sub

End Class
