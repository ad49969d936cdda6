' A form for entering a claim for an article, given its code and a quantity. The toolbar handler
' runs RECLAMAR, which checks the input, confirms the code exists and passes the article's ID to
' USR_SQL.RECLAMAR_ARTICULO. The form closes only when the claim succeeds or the user picks
' "Salir". The Cerrar flag and FormClosing together block the user from closing the window any
' other way. Leaving the code box looks up and shows the article's detail.
Imports DevExpress.XtraEditors

Public Class ReclamarArticulo

#Region "Nuevo Desarrollo"
    ''' <summary>
    ''' Set to True only just before a toolbar-driven Me.Close, so that FormClosing lets that close
    ''' through.
    ''' </summary>
    Private Cerrar As Boolean = False
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "Salir"
                Cerrar = True
                Me.Close()
            Case "Reclamar Artículo"
                ' On failure, Cerrar stays False and the form remains open for correction.
                If RECLAMAR() = False Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores al aplicar esta acción, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Select
                End If
                Cerrar = True
                Me.Close()
        End Select
    End Sub

    Private Sub ReclamarArticulo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for other reasons, such as application shutdown, are never cancelled.
        If Cerrar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub ReclamarArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtCantidad.Text = 1
    End Sub

    Private Sub txtCodArticulo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticulo.GotFocus
        Me.txtCodArticulo.SelectAll()
    End Sub
    Private Sub txtCodArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticulo.LostFocus
        ' A result of "..." is treated as no matching code, and then no detail lookup is made.
        Dim DevolucionCodPieza As String = USR_SQL.DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", Me.txtCodArticulo.Text, True)
        ' "???" is a marker value: if neither lookup replaces it, focus returns to the code box
        ' instead of moving to the quantity.
        mArticulo.Descripcion = ("???")
        If DevolucionCodPieza <> "..." Then
            Me.lblDetalleArticulo.Text = CStr(USR_SQL.DEVOLUCION_DETALLE_ARTICULO(CInt(DevolucionCodPieza)))
        Else
            Me.lblDetalleArticulo.Text = "..."
        End If
        If mArticulo.Descripcion = ("???") Then
            Me.txtCodArticulo.Select()
            Me.txtCodArticulo.SelectAll()
            Exit Sub
        End If
        Me.txtCantidad.Text = "1"
        Me.txtCantidad.Select()
        Me.txtCantidad.SelectAll()
    End Sub

    Private Function RECLAMAR() As Boolean
        ' An empty code or a non-numeric quantity replaces the code text with "?" and returns
        ' False, so the caller shows its generic error.
        If Me.txtCodArticulo.Text = "" Or IsNumeric(Me.txtCantidad.Text) = False Then
            Me.txtCodArticulo.Text = "?"
            Me.txtCodArticulo.SelectAll()
            Return False
        End If
        ' Quotes are doubled so the code can sit inside a SQL string literal; a count below 1
        ' means the code is not in ARTICULOS.
        If USR_SQL.CANTIDAD_REGISTROS(("Select CODIGO from [ARTICULOS] where CODIGO='" & Replace(Me.txtCodArticulo.Text, "'", "''") & "'")) < 1 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El código de artículo ingresado NO existe en la base de datos ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtCodArticulo.SelectAll()
            Return False
        End If

        Dim resp As Boolean = False
        ' IsNumeric also accepts fractional text, which CInt rounds to an integer before the claim
        ' is recorded.
        resp = USR_SQL.RECLAMAR_ARTICULO(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO from [ARTICULOS] where CODIGO='" & Replace(Me.txtCodArticulo.Text, "'", "''") & "'", "ID_ARTICULO"), CInt(Me.txtCantidad.Text))
        If resp = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores en la sustitución.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodArticulo.SelectAll()
            Return False
        End If

        DevExpress.XtraEditors.XtraMessageBox.Show("Reclamo ingresado correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.txtCodArticulo.SelectAll()
        Return True
    End Function
#End Region


End Class
