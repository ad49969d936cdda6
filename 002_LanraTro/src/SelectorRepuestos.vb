' A parts picker for a budget. On load it builds one fixed-column DataTable bound to the grid and
' fills it from [VISTA ARTICULOS], either only for the model of the vehicle chosen on the
' Presupuestos form or for every model, as the radio group selects. The user ticks rows in the
' SELECCION_B column, and RowCellStyle colours model, stock and ticked cells. Saving (F11 or the
' button) inserts each ticked article not already in [PRE ITEMS] for IdPreRepuestos with quantity
' 1 and then closes, while F12 or Salir just closes. Campos must be filled before CreateDataTable
' or CreateRow runs.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Math
Public Class SelectorRepuestos
    ''' <summary>
    ''' Column names shared by CreateDataTable and CreateRow, filled once in Load.
    ''' </summary>
    Dim Campos() As String
    ''' <summary>
    ''' One table for the form's lifetime: columns are added on the first load, and later refreshes
    ''' only clear and refill its rows, so the grid bound to it updates without rebinding.
    ''' </summary>
    Dim tbl As New DataTable("Repuestos")
    ''' <summary>
    ''' Gate read by FormClosing, and set only by CERRAR and GUARDAR just before they call Close.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    Dim mbAddNewFlag As Boolean

    ''' <summary>
    ''' The form refuses a user close until CERRAR or GUARDAR sets m_cancelar, so the window's close box
    ''' does nothing.
    ''' </summary>
    Private Sub SelectorRepuestos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Gives the keys the same routes as the two buttons: F11 saves and closes, F12 closes without
    ''' saving.
    ''' </summary>
    Private Sub SelectorRepuestos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F11
                GUARDAR()

            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    Private Sub SelectorRepuestos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        ' Must come before CreateDataTable, which indexes Campos while adding columns.
        Campos = CreateCampos()
        ' False is passed only here, because adding the same column names a second time would
        ' throw.
        GridControlCHEQUES.DataSource = CreateDataTable(False)
        ' Posts each checkbox change at once, so SELECCION_B already holds the tick when the rows
        ' are restyled or saved.
        AddHandler RepositoryItemCheckEditSELECCION.CheckStateChanged, AddressOf ControlColor

    End Sub

    ''' <summary>
    ''' Index order 0 to 7 must match CreateRow and the column types in CreateDataTable. The String
    ''' array is returned as Object() and converted back when it is stored in Campos.
    ''' </summary>
    Public Function CreateCampos() As Object()

        Dim Campos(7) As String
        Campos(0) = "ID_ARTICULO"
        Campos(1) = "MODELO"
        Campos(2) = "CODIGO"
        Campos(3) = "ARTICULO"
        Campos(4) = "PRECIO_VENTA"
        Campos(5) = "EXISTENCIA_REAL"
        Campos(6) = "ULT_FECHA_COSTO"
        Campos(7) = "DESCRIPCION"

        Return Campos
    End Function

    ''' <summary>
    ''' Copies the eight Campos fields, in column order, for tbl.Rows.Add. The ninth column,
    ''' SELECCION_B, is not supplied, so new rows start with DBNull there, which RowCellStyle relies
    ''' on.
    ''' </summary>
    Public Function CreateRow(ByVal dr As DataRow) As Object()
        Dim FieldValues(7) As Object
        FieldValues(0) = dr(Campos(0))
        FieldValues(1) = dr(Campos(1))
        FieldValues(2) = dr(Campos(2))
        FieldValues(3) = dr(Campos(3))
        FieldValues(4) = dr(Campos(4))
        FieldValues(5) = dr(Campos(5))
        FieldValues(6) = dr(Campos(6))
        FieldValues(7) = dr(Campos(7))
        Return FieldValues
    End Function

    ''' <summary>
    ''' False adds the nine columns and then loads. True clears the rows first, which also drops
    ''' every tick the user made.
    ''' </summary>
    Public Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tbl.Columns.Add(Campos(0), GetType(System.Int32))
            tbl.Columns.Add(Campos(1), GetType(System.String))
            tbl.Columns.Add(Campos(2), GetType(System.String))
            tbl.Columns.Add(Campos(3), GetType(System.String))
            tbl.Columns.Add(Campos(4), GetType(System.Double))
            tbl.Columns.Add(Campos(5), GetType(System.Double))
            tbl.Columns.Add(Campos(6), GetType(System.DateTime))
            tbl.Columns.Add(Campos(7), GetType(System.String))
            tbl.Columns.Add("SELECCION_B", GetType(System.Boolean))
        Else
            tbl.Rows.Clear()
        End If

        Dim mstrCommand As String

        ' The model name looked up for the budget's vehicle serves twice: as the label of radio
        ' option 0 and, when that option is selected, as the @MODELO filter.
        Dim Modelo As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_VEHICULO,MODELO from [VISTA VEHICULOS] where ID_VEHICULO=" & Presupuestos.GridLookUpEditVEHICULOS.EditValue, "MODELO")
        RadioGroupMODELOS.Properties.Items(0).Description = "Modelo según presupuesto ( " & Modelo & " )"

        If RadioGroupMODELOS.SelectedIndex = 0 Then
            mstrCommand = "Select ID_ARTICULO,MODELO,CODIGO,ARTICULO,PRECIO_VENTA,EXISTENCIA_REAL,ULT_FECHA_COSTO,DESCRIPCION from " & _
               "[VISTA ARTICULOS] where MODELO=@MODELO order by MODELO,ARTICULO"
        Else
            mstrCommand = "Select ID_ARTICULO,MODELO,CODIGO,ARTICULO,PRECIO_VENTA,EXISTENCIA_REAL,ULT_FECHA_COSTO,DESCRIPCION from " & _
           "[VISTA ARTICULOS] order by MODELO,ARTICULO"
        End If

        Dim mSqlConn As SqlConnection
        mSqlConn = New SqlConnection(CadenaConexionSQLWindows)

        Dim mSqlCommand As SqlDataAdapter
        mSqlCommand = New SqlDataAdapter(mstrCommand, mSqlConn)
        If RadioGroupMODELOS.SelectedIndex = 0 Then
            ' If substitutes an empty string when the lookup returns Nothing, so the parameter
            ' always gets a value.
            mSqlCommand.SelectCommand.Parameters.AddWithValue("@MODELO", If(Modelo, String.Empty))
        End If

        Dim mDs As DataSet
        mDs = New DataSet("Repuestos")

        Try

            ' A failed open is reported; the Open check below then skips the fill, and the grid
            ' stays empty.
            Try
                mSqlConn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            If mSqlConn.State = ConnectionState.Open Then


                Try

                    mSqlCommand.Fill(mDs, "Repuestos")
                    ' The connection is closed straight after Fill, and the rows are copied from
                    ' the disconnected DataSet.
                    mSqlConn.Close()

                    Dim intRow As Integer
                    ' Each fetched row goes through CreateRow. This works because the SELECT
                    ' returns exactly the Campos names.
                    For intRow = 0 To mDs.Tables("Repuestos").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(mDs.Tables("Repuestos").Rows(intRow)))
                    Next

                Catch ex As Exception

                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

                End Try

            End If

            mDs.Dispose()
            mSqlCommand.Dispose()
            mSqlConn.Dispose()

        Catch

            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)

            Err.Clear()

        End Try

        ' The same tbl object is returned every time, which is why the refresh caller can ignore
        ' the result.
        Return tbl

    End Function

    Private Sub ControlColor(ByVal sender As Object, ByVal e As EventArgs)
        ' A negative handle means no data row has focus, so there is nothing to post.
        If GridViewCHEQUES.FocusedRowHandle < 0 Then
            Return
        End If

        GridViewCHEQUES.PostEditor()

    End Sub

    Private Sub GridViewCHEQUES_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCHEQUES.RowCellStyle

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.Column.FieldName = "MODELO" Then

            e.Appearance.ForeColor = Color.Black
            e.Appearance.BackColor = Color.Aquamarine
            e.Appearance.BackColor2 = Color.Aquamarine

        End If

        ' Example: a stock of 0 or -2 gives a light gray cell, and a stock of 3 gives light green.
        If e.Column.FieldName = "EXISTENCIA_REAL" Then
            Dim stock As String = view.GetRowCellDisplayText(e.RowHandle, view.Columns("EXISTENCIA_REAL"))
            Dim sError As Double = CDbl(stock)

            If sError <= 0 Then
                e.Appearance.ForeColor = Color.Black
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.BackColor2 = Color.LightGray
            Else
                e.Appearance.BackColor = Color.LightGreen
                e.Appearance.BackColor2 = Color.LightGreen
            End If
        End If

        ' Rows never ticked still hold DBNull, whose text is "". Leaving here avoids calling CBool
        ' on it, while the model and stock colours set above still apply.
        If view.GetRowCellValue(e.RowHandle, "SELECCION_B").ToString = "" Then
            Exit Sub
        End If

        ' Applied last, so a ticked row's blue background overrides the model and stock
        ' backgrounds in every cell.
        If CBool(view.GetRowCellValue(e.RowHandle, "SELECCION_B")) = True Then
            e.Appearance.BackColor = Color.DodgerBlue
            e.Appearance.ForeColor = Color.White
        End If

    End Sub

    Private Sub RadioGroupMODELOS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupMODELOS.SelectedIndexChanged
        ' Reloads with the other filter, and any ticks already made are lost.
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Walks grid row handles 0 to RowCount-1 and inserts one [PRE ITEMS] line per ticked article.
    ''' There is no transaction, so rows inserted before an error stay in the database.
    ''' </summary>
    Private Sub INGRESAR_REPUESTOS()

        Dim myConnection As SqlConnection = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim myCommand As New SqlCommand
        Dim mReader As SqlDataReader

        Dim mstrCommand As String

        ' The connection is opened before the Try, so an exception from Open is not handled by the
        ' Catch below.
        myConnection.Open()
        mstrCommand = "?"

        Try

            Dim lRow As Integer
            For lRow = 0 To GridViewCHEQUES.RowCount - 1

                ' A ticked value is accepted whether its text reads "Verdadero" or "True". DBNull
                ' or False matches neither.
                If GridViewCHEQUES.GetRowCellValue(lRow, "SELECCION_B").ToString = "Verdadero" Or _
                    GridViewCHEQUES.GetRowCellValue(lRow, "SELECCION_B").ToString = "True" Then

                    ' "?" marks that this row needs no insert. It is reset for every row, so a
                    ' previous row's command is not run again.
                    mstrCommand = "?"

                    ' An article already recorded for this budget is skipped, so saving twice does
                    ' not duplicate items.
                    If USR_SQL.CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] where ID_PRE=" & IdPreRepuestos & " and ID_ARTICULO=" & GridViewCHEQUES.GetRowCellValue(lRow, "ID_ARTICULO")) >= 1 Then
                    Else

                        GridViewCHEQUES.SetRowCellValue(lRow, "SELECCION_B", True)

                        ' CANTIDAD is fixed at 1, and ID_PH and FUERA_B at 0, inside the SQL text.
                        ' Only the other values are parameters.
                        mstrCommand = "insert into [PRE ITEMS] ("

                        mstrCommand = mstrCommand & "ID_PRE,"
                        mstrCommand = mstrCommand & "ID_ARTICULO,"
                        mstrCommand = mstrCommand & "DESCRIPCION,"
                        mstrCommand = mstrCommand & "PUNIT,"
                        mstrCommand = mstrCommand & "CANTIDAD,"
                        mstrCommand = mstrCommand & "PORC_IVA,"
                        mstrCommand = mstrCommand & "IVA,"
                        mstrCommand = mstrCommand & "TOTAL,"
                        mstrCommand = mstrCommand & "ID_PH,"
                        mstrCommand = mstrCommand & "FUERA_B,"
                        mstrCommand = mstrCommand & "ID_ACCION"

                        mstrCommand = mstrCommand & ") values ("

                        mstrCommand = mstrCommand & "@ID_PRE,"
                        mstrCommand = mstrCommand & "@ID_ARTICULO,"
                        mstrCommand = mstrCommand & "@DESCRIPCION,"
                        mstrCommand = mstrCommand & "@PUNIT,"
                        mstrCommand = mstrCommand & "1,"
                        mstrCommand = mstrCommand & "@PORC_IVA,"
                        mstrCommand = mstrCommand & "@IVA,"
                        mstrCommand = mstrCommand & "@TOTAL,"
                        mstrCommand = mstrCommand & "0,"
                        mstrCommand = mstrCommand & "0,"
                        mstrCommand = mstrCommand & "@ID_ACCION"
                        mstrCommand = mstrCommand & ")"

                    End If


                    If mstrCommand = "?" Then

                    Else
                        myCommand = New SqlCommand(mstrCommand, myConnection)
                        myCommand.Parameters.AddWithValue("@ID_PRE", IdPreRepuestos)
                        myCommand.Parameters.AddWithValue("@ID_ARTICULO", GridViewCHEQUES.GetRowCellValue(lRow, "ID_ARTICULO"))
                        myCommand.Parameters.AddWithValue("@DESCRIPCION", GridViewCHEQUES.GetRowCellValue(lRow, "DESCRIPCION").ToString)
                        myCommand.Parameters.AddWithValue("@PUNIT", FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(lRow, "PRECIO_VENTA").ToString))
                        myCommand.Parameters.AddWithValue("@PORC_IVA", FORMATO_IMPORTE(Presupuestos.GridLookUpEditIVA.Text))
                        ' The tax is the sale price times the rate from the Presupuestos IVA box
                        ' divided by 100. Example: a price of 200 at a rate of 21 gives 200 * 0.21
                        ' = 42.
                        myCommand.Parameters.AddWithValue("@IVA", FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(lRow, "PRECIO_VENTA") * (Val(FORMATO_IMPORTE(Presupuestos.GridLookUpEditIVA.Text)) / 100)))
                        ' TOTAL gets the unit price alone, the same value as PUNIT, without the
                        ' tax.
                        myCommand.Parameters.AddWithValue("@TOTAL", FORMATO_IMPORTE(GridViewCHEQUES.GetRowCellValue(lRow, "PRECIO_VENTA").ToString))
                        myCommand.Parameters.AddWithValue("@ID_ACCION", USR_SQL.DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True))
                        ' The insert runs through ExecuteReader. The reader is closed at once so
                        ' the connection is free for the next row's command.
                        mReader = myCommand.ExecuteReader()
                        mReader.Close()
                    End If
                End If

            Next


            myConnection.Close()


        Catch ex As Exception
            ' Any failure inside the loop stops the remaining rows and is shown to the user.
            ' GUARDAR still closes the form afterwards.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        Finally
            myConnection.Dispose()
        End Try


    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is by caption text, so these strings must match the button captions exactly.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        ' The flag is set before Close so that FormClosing lets this close through.
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Inserts run before the flag is set and the form is closed, so the grid's ticks are still
        ' there to read.
        INGRESAR_REPUESTOS()
        m_cancelar = True
        Me.Close()
    End Sub

End Class
