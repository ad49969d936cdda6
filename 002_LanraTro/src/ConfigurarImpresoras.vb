' Shows the report printer settings of one branch in a grid and saves edits back to the database.
' On load, the form resolves the branch id, calls SINCRONIZAR_IMPRESORAS for that branch, then
' binds the grid to a table filled from that branch's IMPRESORAS rows. When an existing row is
' validated, its printer, copies and print route are written back; the new-item row is never
' written. Closing by the user is refused until CERRAR sets m_cancelar, which F12 or the exit
' button reach.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports LanraTro.KRN_ManejoDeErrores
Imports LanraTro.USR_SQL

Public Class ConfigurarImpresoras
    ''' <summary>
    ''' Set in the Load handler before the table is built, because the query in
    ''' CreateDataTable_ITEMS filters on it.
    ''' </summary>
    Dim IdSucursal As Integer
    Public Sub New()
        InitializeComponent()
        '//Funciones Sin Forma. Iniciarlizadas en el constructor por ser publicas...
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

#Region "Creador de Tabla VirtualItemsReporte"
    ''' <summary>
    ''' The same table instance is kept for the form's lifetime, so the grid stays bound to it
    ''' across refreshes.
    ''' </summary>
    Public tblItems As New DataTable("ITEMS")
    Public m_cancelar As Boolean = False

    ''' <summary>
    ''' Pass False only on the first build; passing it again would try to add columns that already
    ''' exist, which DataTable rejects.
    ''' </summary>
    Function CreateDataTable_ITEMS(ByVal Refrescar As Boolean) As System.Data.DataTable
        '// Nos Aseguramos que tome las columnas correctas
        If Refrescar = False Then
            ' Column order must match the array built in CreateRow, because Rows.Add fills columns
            ' by position.
            tblItems.Columns.Add("ID_IMPRESORA", GetType(Integer))
            tblItems.Columns.Add("REPORTE", GetType(String))
            tblItems.Columns.Add("IMPRESORA", GetType(String))
            tblItems.Columns.Add("COPIAS", GetType(Integer))
            tblItems.Columns.Add("VIA_IMPRESION", GetType(String))
            tblItems.Columns.Add("ID_SUCURSAL", GetType(Integer))
        Else
            ' A refresh keeps the columns and only drops the old rows.
            tblItems.Rows.Clear()
        End If

        '//Nombre de la tabla de donde llamo los items para refrescar cada impresora
        Dim ComandoItems As String
        ComandoItems = "Select * from [IMPRESORAS] where ID_SUCURSAL=" & IdSucursal & " order by REPORTE"

        '//Cargamos la Coleccion de Datos de las impresoras
        Dim conexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim Adaptador As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(ComandoItems, conexion)
        Dim dataitems As DataSet = New DataSet("consulta")

        '//Si no se pudo abrir la conexion,no lo cargamos....
        Try
            Try
                ' An open failure is reported, and the table comes back empty.
                conexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable_ITEMS", Err.Number, ex.Message, True, False)
            End Try
            ' When Open failed the state is still closed, so Fill is skipped and no rows are
            ' added.
            If conexion.State = ConnectionState.Open Then
                Try
                    Adaptador.Fill(dataitems, "consulta")
                    conexion.Close()
                    ' Each fetched row is copied through CreateRow into the form's own table.
                    For i As Integer = 0 To dataitems.Tables("consulta").Rows.Count - 1
                        tblItems.Rows.Add(CreateRow("ITEMS", dataitems.Tables("consulta").Rows(i)))
                    Next
                    '//Creamos una Llave Primaria
                    tblItems.Columns("ID_IMPRESORA").Unique = True

                Catch ex As Exception
                    PROCESAR_ERROR(
                        "CreateDataTable_ITEMS",
                        Err.Number,
                        ex.Message,
                        True,
                        False
                    )
                End Try
            End If
            conexion.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR(
                "CreateDataTable_ITEMS",
                Err.Number,
                Err.Description,
                True,
                False
            )
            Err.Clear()
        End Try
        ' The same instance is returned even after an error, so the grid's data source stays
        ' valid.
        Return tblItems
    End Function

    ''' <summary>
    ''' For "ITEMS" the six values come back in tblItems column order; any other name yields
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ITEMS"
                Return New Object(5) {dr("ID_IMPRESORA"), dr("REPORTE"), dr("IMPRESORA"), dr("COPIAS"), dr("VIA_IMPRESION"), dr("ID_SUCURSAL")}
        End Select
        Return Nothing
    End Function

#End Region


#Region "Eventos del Formulario"

    Private Sub ConfigurarImpresoras_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close is blocked; closes for other reasons, such as application exit, go
        ' through.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Private Sub ConfigurarImpresoras_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case (Windows.Forms.Keys.F12)
                CERRAR()
        End Select
    End Sub

    Private Sub ConfigurarImpresoras_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' This must run before the table is built; the lookup uses the branch text shown in
        ' AbmSucursales.
        IdSucursal = DEVOLUCION_PRIMARIA("SUCURSALES", "SUCURSAL", "ID_SUCURSAL", AbmSucursales.txtSucursal.Text, True)
        SINCRONIZAR_IMPRESORAS(IdSucursal)
        GridControlITEMS.DataSource = CreateDataTable_ITEMS(False)
    End Sub
    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' NoAction stops the grid from showing its own message or asking the user when a row is
        ' marked invalid.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewITEMS_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewITEMS.ValidateRow
        Dim View As GridView = sender
        ' A missing row object cannot be written, so it is rejected outright.
        If IsNothing(e.Row) Then
            e.Valid = False
            Return
        End If
        '// CLEAR ERRORS
        View.ClearColumnErrors()
        '// SI ES UNA LINEA NUEVA NO SE ACTUALIZA
        If View.IsNewItemRow(e.RowHandle) Then
            ' The new-item row is accepted without any database write.
            Return
        End If
        '//Actualizar Impresoras en la DB
        Try
            ' The row is matched by REPORTE and ID_SUCURSAL, not by ID_IMPRESORA. An empty COPIAS
            ' makes CInt throw, and the catch below marks the row invalid.
            If Not EJECUTAR_SQL(
                "update [IMPRESORAS] set IMPRESORA='" + e.Row.Item("IMPRESORA").ToString.Replace("'", "''") + "',COPIAS=" + CInt(e.Row.Item("COPIAS").ToString).ToString + ",VIA_IMPRESION='" + e.Row.Item("VIA_IMPRESION").ToString.Replace("'", "''") + "' WHERE REPORTE='" + e.Row.Item("REPORTE").ToString.Replace("'", "''") + "' and ID_SUCURSAL=" + e.Row.Item("ID_SUCURSAL").ToString
            ) Then
                ' A False result from EJECUTAR_SQL rejects the row without setting any error text.
                e.Valid = False
            End If
        Catch ex As Exception
            '//Problemas con la DB?....Avisar...
            e.Valid = False
            e.ErrorText = "Update error :" + ex.Message
        End Try

    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matching is done on the button caption text, so renaming that button would stop it from
        ' closing the form.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()
        ' The flag must be set before Close, otherwise the FormClosing handler cancels the close.
        m_cancelar = True
        Me.Close()
    End Sub
#End Region

End Class
