' Lets the user pick one rubro and turns that choice into a filter expression and a subtitle for
' an articles listing. Loading fills the lookup and preselects a value. F11 or the Guardar button
' runs GUARDAR, which writes both strings into txtFiltro and txtSubtitulo and closes. F12 or Salir
' closes without writing them, and callers read the two text boxes once the window has closed.
#Region "Importaciones"

Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

#End Region

Public Class RPT_FiltroArticulos

#Region "Propiedades Privadas"

    ''' <summary>
    ''' The same table instance is passed to the combo loader on every call to
    ''' CreateDataTableRubros.
    ''' </summary>
    Dim tblRubros As New DataTable("RUBROS")
    Dim m_cancelar As Boolean = False

#End Region

#Region "Funciones Públicas"

    Public Function CreateDataTableRubros(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblRubros, Me.GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubros", False, Refrescar)
    End Function

#End Region

#Region "Eventos Privados"

    Private Sub RPT_FiltroArticulos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every user close is refused until m_cancelar is set, so the title-bar button and Alt+F4 do
        ' nothing; only GUARDAR and CERRAR close the window.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RPT_FiltroArticulos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F11
                GUARDAR()

            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    Private Sub RPT_FiltroArticulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        CreateDataTableRubros(False)

        GridLookUpEditRUBROS.EditValue = "1"
        GridLookUpEditRUBROS.Select()

    End Sub

    ''' <summary>
    ''' Buttons are told apart only by caption text, so changing a caption silently disables its
    ''' action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim accion As String = e.Button.Caption

        Select Case accion
            Case "(F11) Guardar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        Dim varWHERE As String
        Dim hayFiltro As Boolean = False
        Dim varSubtitulo As String

        ' A displayed text of "N/A" means no rubro restriction, so the filter stays empty.
        If Me.GridLookUpEditRUBROS.Text = "N/A" Then
            varWHERE = ""
            varSubtitulo = "Sin Filtrar"
        Else
            ' For example, a rubro shown as Bebidas with value 3 gives filter
            ' "{VISTA_ARTICULOS.ID_RUBRO} = 3" and subtitle "(Rubro: Bebidas;)".
            varWHERE = "{VISTA_ARTICULOS.ID_RUBRO} = " & Me.GridLookUpEditRUBROS.EditValue
            hayFiltro = True
            varSubtitulo = "Rubro: " & Me.GridLookUpEditRUBROS.Text & ";"
        End If

        Me.txtFiltro.Text = varWHERE
        varSubtitulo = "(" & varSubtitulo & ")"
        Me.txtSubtitulo.Text = varSubtitulo

        ' This must come before Close, or the FormClosing handler cancels the close, since a Close
        ' call from code also reports UserClosing.
        m_cancelar = True
        Me.Close()
    End Sub
#End Region

 
End Class
