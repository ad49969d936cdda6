' Holds the state and the save-or-close flow of the inventory item form. The F11/F12 keys and the
' button bar both go to GUARDAR or CERRAR, which set the flags below and call Close, so every exit
' passes through FormClosing. There, a pending save runs ACTUALIZAR_REGISTRO and then
' CONTROL_PUBLICACION, and a failed save keeps the form open. The lookup editors are filled
' through KRN_FuncionesComboBox.CARGAR_COMBOBOX from the DataTable fields. CONTROL_DUPLICADO
' queries ARTICULOS and returns False once it has warned that another article already uses the
' typed code.
Imports System.Data
Imports System.Data.SqlClient

Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports DevExpress.Utils
Imports System.Windows.Forms

Partial Public Class AbmItemsInventario
    Inherits DevExpress.XtraEditors.XtraForm

    Private tbl As New DataTable(NombreTabla)
    ''' <summary>
    ''' These three flags are read only by FormClosing. m_confirmar decides whether the user is
    ''' asked before saving, m_cambios marks pending changes, and m_guardar marks that a save must
    ''' run.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False

    Private Campos() As String = {"ID_ARTICULO",
            "FECHA_ALTA",
            "CODIGO",
            "ARTICULO",
            "DESCRIPCION",
            "ID_RUBRO",
            "ID_MARCA",
            "ID_MODELO",
            "ID_MONEDA",
            "ID_UM",
            "ID_TI",
            "ID_PROVEEDOR",
            "COD_PROVEEDOR",
            "UBICACION",
            "PRECIO_COSTO",
            "PRECIO_VENTA",
            "MARGEN_UTILIDAD",
            "PUNTO_PEDIDO",
            "INDICE_ROTACION",
            "ULT_FECHA_COSTO",
            "ULT_FECHA_VENTA",
            "EXISTENCIA_MINIMA",
            "EXISTENCIA_REAL",
            "EXISTENCIA_DISPONIBLE",
            "NRO_SERIE",
            "ID_SR",
            "COSTO_REPOSICION",
            "FECHA_PUBLICACION",
            "INFO_WEB",
            "VALOR_WEB",
            "PUBLICAR_B",
            "GUID",
            "PROPIO_B",
            "ID_UT",
            "UNIDADES",
            "BAJA_B",
            "KARDEX_B",
            "ID_CC",
            "ID_CCC"}

    Dim tblTasasIva As New DataTable("TASAS IVA")
    Dim tblRubros As New DataTable("RUBROS")
    Dim tblMarcas As New DataTable("MARCAS")
    Dim tblModelos As New DataTable("MODELOS")
    Dim tblUnidadMedida As New DataTable("UNIDADES MEDIDA")
    Dim tblProveedores As New DataTable("PROVEEDORES")
    Dim tblCC As New DataTable("CENTRO COSTO")
    Dim tblCCC As New DataTable("CCC")

    Dim ModificaImportes As Boolean = False

    ''' <summary>
    ''' Every CreateDataTable function follows this pattern: it hands its own DataTable and
    ''' GridLookUpEdit to CARGAR_COMBOBOX, together with the source table, key column, display
    ''' column and caption, and passes Refrescar through unchanged.
    ''' </summary>
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable

        'Cargo el combo Box con los datos de la DB
        CreateDataTableCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", _
         "CC", "Centro de Costo", False, Refrescar)

    End Function

    Public Function CreateDataTableCCC(ByVal Refrescar As Boolean) As DataTable

        'Cargo el combo Box con los datos de la DB
        CreateDataTableCCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCCC, GridLookUpEditCCC, "CCC", "ID_CCC", _
         "CCC", "Concepto de Centro de Costo", False, Refrescar)

    End Function

    Public Sub New()

        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    Private Sub AbmItemsInventario_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only user-initiated closes are handled, so closes for any other CloseReason skip both
        ' the prompt and the save.
        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios = True Then
                If m_confirmar = True Then
                    ' Cancel stops the close, and m_guardar then keeps its earlier value, which
                    ' GUARDAR resets to False.
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    If e.CloseReason = CloseReason.UserClosing Then
                    Else
                        m_guardar = True
                    End If
                End If

                ' When ACTUALIZAR_REGISTRO fails, the close is cancelled, so CONTROL_PUBLICACION
                ' runs only after a successful save.
                If m_guardar = True Then
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    Else
                        CONTROL_PUBLICACION()
                    End If
                End If
            Else
                'Si se intenta cerrar el Formulario con el Boton de Cerrar y no modifico nada
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If

        End If

    End Sub

    Private Sub AbmItemsInventario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Windows.Forms.Keys.F12 : CERRAR()
            Case Windows.Forms.Keys.F11 : GUARDAR()
        End Select

    End Sub

    Public Function CONTROL_DUPLICADO() As Boolean

        ' Looks up the ID_SR value that scopes the duplicate search, so a code counts as a
        ' duplicate only within that subrubro.
        Dim IdSubrubroCambiar As String = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True)

        If mbAddNewFlag = True Then
            ' An empty code is replaced by "?" in the text box itself before the query runs.
            If txtCodArticulo.Text = "" Then txtCodArticulo.Text = "?"

            ' Single quotes in the code are doubled so the value stays inside the SQL string
            ' literal.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [ARTICULOS]" & _
                                        " where CODIGO='" & txtCodArticulo.Text.Replace("'", "''") & "' AND ID_SR=" & IdSubrubroCambiar) > 0 Then

                If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If

            End If

        Else
            ' When editing, a match is a duplicate only if its ID_ARTICULO differs from
            ' IdRegistroActual. For example, with IdRegistroActual 15, a row with ID 15 is the
            ' record itself and passes, while a row with ID 22 fails. Because the condition uses
            ' And rather than AndAlso, both queries always run.
            If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO,ID_SR from [ARTICULOS]" & _
                                          " where CODIGO='" & txtCodArticulo.Text.Replace("'", "''") & "' AND ID_SR=" & IdSubrubroCambiar) > 0 And _
                                         USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,CODIGO,ID_SR from [ARTICULOS]" & _
                                         " where CODIGO='" & txtCodArticulo.Text.Replace("'", "''") & "' AND ID_SR=" & IdSubrubroCambiar, "ID_ARTICULO") <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then


                If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodArticulo.Select()
                    Return False
                End If

            End If

        End If

        Return True

    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption text, so changing a caption in the designer stops that
        ' button from acting.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select

    End Sub

    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' Clearing m_cambios and setting m_cancelar makes FormClosing take the no-changes path and let
    ''' the form close without saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Close()
    End Sub

    ''' <summary>
    ''' Close runs FormClosing synchronously with m_confirmar False, so there is no prompt and
    ''' m_guardar stays True, which forces the save. The two lines after Close restore the defaults
    ''' for the case where a failed save cancelled the close and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Close()
        m_confirmar = True
        m_guardar = False
    End Sub

    Public Function CreateDataTableTasasIva(ByVal Refrescar As Boolean) As DataTable

        'Cargo el combo Box con los datos de la DB
        CreateDataTableTasasIva = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTasasIva, GridLookUpEditTASAS_IVA, "TASAS IVA", "ID_TI", _
         "TI", "Tasa de Iva", False, Refrescar)

    End Function

    Public Function CreateDataTableRUBROS(ByVal Refrescar As Boolean) As DataTable

        'Cargo el combo Box con los datos de la DB
        CreateDataTableRUBROS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", _
         "RUBRO", "Rubro del Item", False, Refrescar)

    End Function

End Class
