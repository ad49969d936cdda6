' Fills a two-column id/display DataTable from a named table, sorted by the display field, and
' binds it to a DevExpress GridLookUpEdit, using CreateRow to copy each fetched row. A first load
' (Refrescar false) adds both the data columns and the grid columns. A refresh only clears the
' rows, so it needs a table that a first load already shaped. Errors go to PROCESAR_ERROR, and tbl
' is returned either way.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Module KRN_FuncionesComboBox

    Public Function CARGAR_COMBOBOX(ByVal tbl As DataTable, ByVal Combo As DevExpress.XtraEditors.GridLookUpEdit, ByVal NombreTabla As String, ByVal NombreCampoID As String, _
                                    ByVal NombreCampo As String, ByVal NombreCaptionColumna As String, ByVal mbAddNewFlag As Boolean, ByVal Refrescar As Boolean) As DataTable


        If Not Refrescar Then
            ' Both columns are String, so ids become text when rows are added.
            tbl.Columns.Add(NombreCampoID, GetType(String))
            tbl.Columns.Add(NombreCampo, GetType(String))
        Else
            tbl.Rows.Clear()
        End If

        'VARIABLES PARA EL MANEJO DE LA BASE DE DATOS
        Dim ConeccionSQL As New SqlConnection(CadenaConexionSQLWindows)
        ' The table name is bracketed with any ] doubled. NombreCampo goes into ORDER BY as
        ' written, so it must be a valid column of that table.
        Dim DataAdapter As New SqlDataAdapter("Select * from [" & NombreTabla.Replace("]", "]]") & "] order by " & NombreCampo, ConeccionSQL)
        Dim DataSet As New DataSet(NombreTabla)
        Dim i As Integer
        Dim Columna As DevExpress.XtraGrid.Columns.GridColumn
        Try
            'ABRO LA CONEXION Y LA CIERRO
            Try
                ConeccionSQL.Open()
            Catch e As Exception
                PROCESAR_ERROR("CARGAR_COMBOBOX", Err.Number, e.Message)
            End Try
            ' If opening fails, the error goes to PROCESAR_ERROR and tbl comes back with no
            ' rows loaded.
            If ConeccionSQL.State = ConnectionState.Open Then
                'LLENA EL DATATABLE DE DATOS DEL SERVER
                Try
                    DataAdapter.Fill(DataSet, NombreTabla)
                    ConeccionSQL.Close()
                    'CARGA EL COMBO
                    For i = 0 To DataSet.Tables(NombreTabla).Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreCampoID, NombreCampo, DataSet.Tables(NombreTabla).Rows(i)))
                    Next

                    ' Grid columns are added only on the first load, so a refresh does not add
                    ' them a second time.
                    If Not Refrescar Then
                        'CONFIGURACION DE LAS COLUMNAS

                        Columna = Combo.Properties.View.Columns.AddField(NombreCampoID)
                        Columna.VisibleIndex = 0
                        ' The id column stays in the view but hidden, and only the display column
                        ' shows, under NombreCaptionColumna.
                        Columna.Visible = False

                        Columna = Combo.Properties.View.Columns.AddField(NombreCampo)
                        Columna.VisibleIndex = 1
                        Columna.Caption = NombreCaptionColumna

                    End If
                    With Combo.Properties
                        .DataSource = tbl
                        .NullText = "[Elija un Item]"
                        .ValueMember = NombreCampoID
                        .DisplayMember = NombreCampo
                    End With


                    '//ASIGNACION DEL VALOR DEL COMBO

                    If mbAddNewFlag Then

                        ' For a new record the first selection depends on the table: TASAS IVA
                        ' passes "0" to DEVOLUCION_PRIMARIA, the bank-account view is fixed to id
                        ' "1", and any other table passes "N/A".
                        If NombreTabla = "TASAS IVA" Then
                            'Asigna el Id del combo como el primer elemento que existe
                            Combo.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, NombreCampo, NombreCampoID, "0", True)
                        ElseIf NombreTabla = "VISTA BANCO-CUENTA-PROPIAS" Then
                            Combo.EditValue = "1"
                        Else

                            Dim ValorID As String = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, NombreCampo, NombreCampoID, "N/A", True)
                            ' A result of "..." leaves EditValue unset. Otherwise
                            ' DEVOLUCION_PRIMARIA is called again with the same arguments, and
                            ' that second result is assigned.
                            If ValorID <> "..." Then
                                'Asigna el Id del combo como el primer elemento que existe
                                Combo.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, NombreCampo, NombreCampoID, "N/A", True)
                            End If
                        End If

                    Else
                        'Asigna el Id del combo como el primer elemento que existe
                        Combo.EditValue = tbl.Rows(0)(NombreCampoID).ToString
                    End If

                Catch ex As Exception
                    ' Also reached when mbAddNewFlag is false and the query returned no rows,
                    ' since tbl.Rows(0) then throws; the rows already added stay in tbl.
                    PROCESAR_ERROR("CARGAR_COMBOBOX", Err.Number, ex.Message)
                End Try
            End If

            ConeccionSQL.Dispose()
        Catch
            PROCESAR_ERROR("CARGAR_COMBOBOX", Err.Number, Err.Description)
            Err.Clear()
        End Try
        Return tbl

    End Function


    ''' <summary>
    ''' Returns dr's id and display values as a two-item array in tbl's column order, as
    ''' DataRowCollection.Add expects.
    ''' </summary>
    Private Function CreateRow(ByVal NombreCampoID As String, ByVal NombreCampo As String, ByVal dr As DataRow) As Object()
        Dim values(1) As Object
        values(0) = dr(NombreCampoID)
        values(1) = dr(NombreCampo)

        Return values
    End Function

End Module
