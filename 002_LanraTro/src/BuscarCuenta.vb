' Lets the user pick an account from the chart of accounts and loads only the rows whose RECIBE_B
' is not 1 into an in-memory table bound to a grid lookup editor. On load, CreateDataTableCUENTAS
' builds the table columns once, fills them from SQL Server, adds the grid columns and binds the
' data source. Called with True, it instead clears and refills the rows. The radio group switches
' the shown text between account name and number through SETEAR_FILTRO. F12 and Cancelar clear the
' editor text before closing, while Buscar closes and keeps the selection.
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class BuscarCuenta

    ''' <summary>
    ''' Shared by the first load and any refresh; its three string columns are created only when
    ''' CreateDataTableCUENTAS runs with Refrescar set to False.
    ''' </summary>
    Private tblCuentas As New DataTable("CUENTAS")
    Private Sub BuscarCuenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' Clearing the text discards any selection, so closing with F12 behaves like
                ' Cancelar.
                GridLookUpEditCUENTAS.Text = Nothing
                Me.Close()
            Case Else
        End Select
    End Sub

    Private Sub BuscarCuenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridLookUpEditCUENTAS.Properties.DisplayMember = "PLAN_NOMBRE"

        Call CreateDataTableCUENTAS(False)
        GridLookUpEditCUENTAS.Select()
    End Sub

    ''' <summary>
    ''' Returns the values in the same order as the tblCuentas columns, leaving out RECIBE_B, so
    ''' Rows.Add can take the array directly.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()
        Select Case Tabla
            Case "CUENTAS"
                Dim Cuenta = {dr("ID_PLAN"), dr("PLAN_NRO"), dr("PLAN_NOMBRE")}
                Return Cuenta
        End Select


        Return Nothing
    End Function

    Function CreateDataTableCUENTAS(ByVal Refrescar As Boolean) As DataTable

        ' A second call with False would try to add columns with names the table already has,
        ' which DataTable rejects, so later reloads must pass True.
        If Not Refrescar Then
            tblCuentas.Columns.Add("ID_PLAN", GetType(System.String))
            tblCuentas.Columns.Add("PLAN_NRO", GetType(System.String))
            tblCuentas.Columns.Add("PLAN_NOMBRE", GetType(System.String))
        Else
            tblCuentas.Rows.Clear()
        End If

        Dim consulta As String
        consulta = "Select ID_PLAN,PLAN_NRO,PLAN_NOMBRE,RECIBE_B from [PLAN CUENTAS] where RECIBE_B <> 1 order by PLAN_NOMBRE"
        Dim CONN As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim ADAP As New SqlDataAdapter(consulta, CONN)
        Dim DS_VEC As New DataSet("consulta")

        Try

            Try
                CONN.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
            End Try

            ' If the open failed, the error is reported to the user and the table stays empty, or
            ' cleared on refresh.
            If CONN.State = ConnectionState.Open Then
                Try
                    ADAP.Fill(DS_VEC, "consulta")
                    CONN.Close()

                    '-----------------------------------------------------------------------
                    '
                    '               ACA LA CARGA
                    '
                    '-----------------------------------------------------------------------

                    Dim i As Integer
                    ' Copies each fetched row into tblCuentas; for example, 40 query rows become
                    ' 40 table rows.
                    For i = 0 To DS_VEC.Tables("consulta").Rows.Count - 1
                        tblCuentas.Rows.Add(CreateRow("CUENTAS", DS_VEC.Tables("consulta").Rows(i)))
                    Next




                    ' Grid columns are added only on the first load; ID_PLAN stays in the data but
                    ' is hidden.
                    If Refrescar = False Then
                        Dim Column6 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("ID_PLAN")
                        Column6.VisibleIndex = 0
                        Column6.Caption = "?"
                        Column6.Visible = False
                        Dim Column7 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("PLAN_NRO")
                        Column7.VisibleIndex = 1
                        Column7.Width = 100
                        Column7.Caption = "Cuenta N°"
                        Dim Column8 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("PLAN_NOMBRE")
                        Column8.VisibleIndex = 2
                        Column8.Caption = "Nombre de la Cuenta"
                        Column8.Width = 318

                    End If

                    With GridLookUpEditCUENTAS.Properties
                        .DataSource = tblCuentas
                        ' SETEAR_FILTRO runs two lines later and replaces this with PLAN_NOMBRE or
                        ' PLAN_NRO, depending on the radio choice.
                        .DisplayMember = "Cuentas"
                        .NullText = "[Elija un Item]"
                        Call SETEAR_FILTRO()
                        ' EditValue therefore holds the account number, whichever column is
                        ' displayed.
                        .ValueMember = "PLAN_NRO"
                        .View.BestFitColumns()
                    End With
                    ' Resets the selection so the editor shows the NullText prompt after every
                    ' load or refresh.
                    GridLookUpEditCUENTAS.EditValue = Nothing

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
                End Try

            End If

            CONN.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCuentas
    End Function


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "Buscar"

                Me.Close()
            Case "Cancelar"
                GridLookUpEditCUENTAS.Text = Nothing
                Me.Close()

        End Select
    End Sub

    Private Sub SETEAR_FILTRO()
        ' Index 0 shows and searches by account name; any other index uses the account number.
        If RadioGroupFILTRO.SelectedIndex = 0 Then
            GridLookUpEditCUENTAS.Properties.DisplayMember = "PLAN_NOMBRE"

        Else
            GridLookUpEditCUENTAS.Properties.DisplayMember = "PLAN_NRO"

        End If
    End Sub

    Private Sub RadioGroupFILTRO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupFILTRO.EditValueChanged
        ' Applies the new display member at once, without reloading the data.
        Call SETEAR_FILTRO()
    End Sub
End Class
