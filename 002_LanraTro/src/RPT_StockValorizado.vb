' A filter dialog for the valued-stock report. On load it fills the rubro lookup and preselects
' the value "1". Accept turns the chosen rubro into a selection formula and a subtitle, writes
' them into txtFiltro and txtSubtitulo, clears mbCancelar and closes. Cancel sets mbCancelar and
' closes without touching the two text boxes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Layout
Public Class RPT_StockValorizado
    Dim tblRubros As New DataTable("RUBROS")
    Dim Campos() As String
    
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = 520
            Return cp
        End Get
    End Property
#Region "Ajustes Iniciales"
    Private Sub cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelar.Click
        ' Set before closing, so that the flag marks the dialog as cancelled.
        mbCancelar = True
        Me.Close()
    End Sub

#End Region
#Region "DataTables"

    Public Function CreateDataTableRubros(ByVal Refrescar As Boolean) As DataTable
        Dim TablaRef As String = ("Rubros")
        CreateDataTableRubros = CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", TablaRef, False, Refrescar)
    End Function


#End Region
#Region "Formularios"


    Private Sub RPT_StockValorizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDataTableRubros(False)
        ' The edit value "1" is assigned only after the lookup has been filled.
        GridLookUpEditRUBROS.EditValue = "1"
        GridLookUpEditRUBROS.Select()
    End Sub
    
    
    Private Sub aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aceptar.Click
        Dim Devolver As String, Reporte As String
        Dim DesdeHasta As Boolean = False
        ' "N/A" means no filter: the formula is empty and the subtitle becomes "(Sin Filtrar)".
        If GridLookUpEditRUBROS.Text = "N/A" Then
            Devolver = ""
            Reporte = "Sin Filtrar"
        Else
            ' For example, value 3 with text "Steel" gives "{VISTA_KARDEX.ID_RUBRO} = 3" and
            ' "(Rubro: Steel;)".
            Devolver = "{VISTA_KARDEX.ID_RUBRO} = " & GridLookUpEditRUBROS.EditValue
            DesdeHasta = True
            Reporte = "Rubro: " & GridLookUpEditRUBROS.Text & ";"
        End If
        txtFiltro.Text = Devolver
        Reporte = "(" & Reporte & ")"
        txtSubtitulo.Text = Reporte

        ' Cleared so the flag tells accept apart from cancel.
        mbCancelar = False
        Me.Close()
    End Sub
#End Region
End Class
