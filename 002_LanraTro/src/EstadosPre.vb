' Edits one row of the [ESTADOS PRE] table: a name (EP), a background colour (RGB) and a
' black-or-white text choice (TXTBN). On load, the global mode flag and current record ID pick
' between an empty new record and an existing one; the row is copied into the in-memory table tbl,
' the name box is bound to it, and the colour sample and radio group are set from it. Saving
' happens only while closing: F11, F12 and the two buttons set the flags and call Close, and
' FormClosing reads them to ask, save through ACTUALIZAR_REGISTRO, or keep the form open. After an
' insert, the new key is placed in the global ValorNuevoSimple.
Imports System.Drawing
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class EstadosPre
    ''' <summary>
    ''' Set only by CERRAR; if there are no changes to save, FormClosing lets the form close only
    ''' when this is True.
    ''' </summary>
    Private m_cancelar As Boolean = False
    Private tbl As New DataTable("ESTADOS PRE")
    ''' <summary>
    ''' Column order shared by CreateDataTable, CreateRow and the SQL in ACTUALIZAR_REGISTRO; index
    ''' 0 is the key, ID_EP.
    ''' </summary>
    Dim Campos() As String = New String() {"ID_EP", "EP", "RGB", "TXTBN", "SISTEMA_B"}
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' True for a new record; set only in Load from ModoAddSimple, so it must be set before
    ''' CreateDataTable runs.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False

#Region "INICIO"

    Public Sub New()


        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Copies the five Campos columns of a fetched row, in order, into the array tbl.Rows.Add
    ''' expects; any other table name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "ESTADOS PRE"
                Dim rowValues() As Object = {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4))}
                CreateRow = rowValues
        End Select
    End Function


    ''' <summary>
    ''' Form.Close reports UserClosing, so the F11/F12 paths also pass through here. Setting
    ''' e.Cancel keeps the form open.
    ''' </summary>
    Private Sub EstadosPre_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            If Me.m_cambios = True Then
                If Me.m_confirmar = True Then
                    'desea guardar los cambios...
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            Me.m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            Me.m_guardar = False
                        ' m_guardar is left as it was, so nothing is saved and the form stays
                        ' open.
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' GUARDAR clears m_confirmar, so an F11 close skips the question and saves.
                    Me.m_guardar = True
                End If

                If Me.m_guardar = True Then
                    ' A failed validation or SQL error returns False, which keeps the form open
                    ' with the user's edits intact.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' With no pending save, a title-bar close is refused, so without a save the form
                ' is left through F12 or the Salir button.
                If Me.m_cancelar = False Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub


#End Region

#Region "FUNCIONES"

    Private Sub EstadosPre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                Me.CERRAR()
            Case Keys.F11
                Me.GUARDAR()
        End Select
    End Sub

    Private Sub CERRAR()
        Me.m_cambios = False
        Me.m_confirmar = False
        Me.m_guardar = False
        Me.m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        Me.m_cambios = True
        Me.m_confirmar = False
        Me.m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispatches on the button caption text, so renaming a caption silently disables that button.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim itemText As String = e.Button.Caption
        Select Case itemText
            Case "(F11) Guardar y Cerrar"
                Me.GUARDAR()
            Case "(F12) Salir"
                Me.CERRAR()
        End Select

    End Sub

    Private Sub EstadosPre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The flag starts False, so without ModoAddSimple the form edits the record
        ' IdRegistroActual.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True


        Me.CreateDataTable()

        If mbAddNewFlag = True Then
            Me.Text = Me.Text + " - NUEVO"

        Else
            Me.Text = Me.Text + " - MODIFICACION"
        End If


        txtEP.Select()

    End Sub

    ''' <summary>
    ''' tbl is a form field, so a second call would try to add the same columns again. Columns.Add
    ''' then throws, and the Catch discards that error; the existing columns are reused.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        'CREAR LA VISTA
        Dim i As Integer = 0
        Try
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(String))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Integer))
            i = i + 1
            tbl.Columns.Add(Campos(i), GetType(Boolean))

        Catch
            Err.Clear()
        End Try


        'CARGAR LOS DATOS
        Dim SSQL As String
        If mbAddNewFlag = True Then
            ' Add mode uses the literal key 0 instead of @ID; the @ID parameter is still added
            ' below, and SQL Server ignores it when unused.
            SSQL = "Select * from [ESTADOS PRE] where " & Campos(0) & "=0"
        Else
            SSQL = "Select * from [ESTADOS PRE] where " & Campos(0) & "=@ID"
        End If

        Dim cnn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(SSQL, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ID", USR_VariablesGlobalesProyecto.IdRegistroActual)
        Dim ds As New DataSet("consulta")
        Try
            'CONECTAR
            Try
                cnn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If Open failed, the error is reported and the form shows without data; saving in edit
            ' mode is then refused.
            If cnn.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")
                    cnn.Close()

                    'LLENAR LA VISTA CON LOS DATOS DE ds
                    Dim fila As Integer
                    ' Each fetched row goes through CreateRow into tbl; the edit-mode code below
                    ' reads row 0 and assumes one was returned.
                    For fila = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("ESTADOS PRE", ds.Tables("consulta").Rows(fila)))
                    Next

                    'TEXTOS
                    Me.txtEP.DataBindings.Add("EditValue", tbl, Campos(1))

                    'NUMERICOS
                    If mbAddNewFlag = True Then
                        ' A new record starts with a white background.
                        Me.lblcolor.BackColor = Color.White
                    Else
                        ' RGB holds the value from Color.ToArgb, e.g. white is -1 and opaque red
                        ' is -65536; a NULL shows white, as for a new record.
                        Me.lblcolor.BackColor = If(IsDBNull(tbl.Rows(0)("RGB")), Color.White, Color.FromArgb(CInt(tbl.Rows(0)("RGB"))))
                        ' TXTBN is the radio index: 0 for black text, anything else for white; a
                        ' NULL leaves it unset, as for a new record.
                        ' Setting it fires SelectedIndexChanged, which recolours the sample.
                        If Not IsDBNull(tbl.Rows(0)("TXTBN")) Then Me.RadioGroupBN.SelectedIndex = CInt(tbl.Rows(0)("TXTBN"))
                    End If


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returns the field tbl itself, which the name box is bound to.
        Return tbl
    End Function

    ''' <summary>
    ''' The chosen colour is held only in lblcolor.BackColor; ACTUALIZAR_REGISTRO reads it back with
    ''' ToArgb when saving. Cancel keeps the old colour.
    ''' </summary>
    Private Sub lblcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcolor.Click

        Dim vColor As Integer

        Using MyDialog As New ColorDialog()
            Dim mycolor As DialogResult

            mycolor = MyDialog.ShowDialog()

            If mycolor = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            vColor = MyDialog.Color.ToArgb()
            lblcolor.BackColor = MyDialog.Color

        End Using

    End Sub

    ''' <summary>
    ''' Checks, in order, for an empty name, a missing edit-mode record and a duplicate name. It
    ''' then writes the row and, for an insert, looks up the new key. Any False keeps the form open
    ''' through FormClosing.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean


        Try

            'CONTROLAR SI ESTA REPETIDO:
            m_guardar = True

            If txtEP.Text = "" Then
                ' An OK-only box always returns OK, so this block always runs when the name is
                ' empty.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtEP.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' In edit mode nothing is saved unless the record was loaded.
            If mbAddNewFlag = False AndAlso tbl.Rows.Count = 0 Then
                XtraMessageBox.Show("No se pudo cargar el registro...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m_guardar = False
                Return False
            End If

            'Verificar si ya existe

            If mbAddNewFlag = True Then
                ' Single quotes are doubled so that a name such as O'Neil becomes 'O''Neil' inside
                ' the literal.
                If CANTIDAD_REGISTROS("Select EP from [ESTADOS PRE] where EP='" + txtEP.Text.Replace("'", "''") + "'") > 0 Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtEP.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' In edit mode, a name counts as a duplicate only if it belongs to another ID. For
                ' example, when editing ID 7 under its own name, the lookup returns "7", which
                ' equals IdRegistroActual.ToString, so the check passes. And, not AndAlso, runs
                ' both queries.
                If ((CANTIDAD_REGISTROS("Select * from [ESTADOS PRE] where EP='" + txtEP.Text.Replace("'", "''") + "'") > 0) And (DEVOLUCION_PRIMARIA_SQL("SELECT * from [ESTADOS PRE] where EP='" + txtEP.Text.Replace("'", "''") + "'", "ID_EP") <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString)) Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtEP.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If


            Dim cnn2 As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cmd2 As New SqlClient.SqlCommand
            Dim SSQL As String

            'PEGAR EL ENCABEZADO

            If mbAddNewFlag = True Then
                ' The name goes in as @EP; colour and text choice are put into the SQL as numbers,
                ' and SISTEMA_B is always 0. For example, a red background with white text gives
                ' values (@EP,-65536,1,0).
                SSQL = "insert into [ESTADOS PRE] ("

                SSQL = SSQL & Campos(1) & ","
                SSQL = SSQL & Campos(2) & ","
                SSQL = SSQL & Campos(3) & ","
                SSQL = SSQL & Campos(4)
                SSQL = SSQL & ") values ("

                SSQL = SSQL & "@EP,"
                SSQL = SSQL & Me.lblcolor.BackColor.ToArgb & ","
                SSQL = SSQL & Me.RadioGroupBN.SelectedIndex & ","
                SSQL = SSQL & "0"

                SSQL = SSQL & ")"




            Else
                ' The update leaves SISTEMA_B unchanged.
                SSQL = "update [ESTADOS PRE] SET "

                SSQL = SSQL & "[" & Campos(1) & "]" & "=" & "@EP,"
                SSQL = SSQL & "[" & Campos(2) & "]" & "=" & Me.lblcolor.BackColor.ToArgb & ","
                SSQL = SSQL & "[" & Campos(3) & "]" & "=" & Me.RadioGroupBN.SelectedIndex


            End If

            If mbAddNewFlag = True Then
            Else
                SSQL = SSQL & " WHERE " & Campos(0) & "=@ID"
            End If

            ' Open is outside the inner Try, so a connection failure goes to the outer Catch and
            ' returns False.
            cnn2.Open()
            Try
            cmd2 = New SqlClient.SqlCommand(SSQL, cnn2)
            cmd2.Parameters.AddWithValue("@EP", txtEP.Text)
            If mbAddNewFlag = False Then
                cmd2.Parameters.AddWithValue("@ID", USR_VariablesGlobalesProyecto.IdRegistroActual)
            End If
            ' ExecuteReader runs the insert or update; Finally closes the connection even if the
            ' statement throws.
            Dim rs As SqlDataReader = cmd2.ExecuteReader
            Finally
                cnn2.Close()
            End Try

            If mbAddNewFlag = True Then
                'GUARDAR EL ULTIMO ID AGREGADO

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("SELECT * from [ESTADOS PRE] where EP='" + txtEP.Text.Replace("'", "''") + "'", "ID_EP")

            End If

            Return True

        Catch ex As Exception
            ' Any exception in the checks or the write is shown to the user, and the form stays
            ' open.
            Windows.Forms.MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This gives the sample the same text colour that TXTBN stores: index 0 shows black text, any
    ''' other index white. Load also triggers it when it sets SelectedIndex.
    ''' </summary>
    Private Sub RadioGroupBN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupBN.SelectedIndexChanged
        If Me.RadioGroupBN.SelectedIndex = 0 Then
            lblcolor.ForeColor = Color.Black
        Else
            lblcolor.ForeColor = Color.White
        End If
    End Sub

#End Region


End Class
