' A stock-report filter dialog that loads four lookup editors (rubros, subrubros, marcas, modelos)
' through KRN_FuncionesComboBox.CARGAR_COMBOBOX and starts each on 1. It shows a stock-mode radio
' group only when USR_VariablesGlobalesProyecto.NombreReporte is "StockFaltante". GUARDAR turns
' every selection whose text is not "N/A" into a selection formula in txtFiltro and a readable
' subtitle in txtSubtitulo, then closes. The outcome is signalled through
' USR_VariablesGlobalesProyecto.mbCancelar, which GUARDAR sets False and CERRAR sets True. Both
' set m_cancelar before Close, because FormClosing otherwise refuses the close.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Public Class RPT_FiltroStock
    ''' <summary>
    ''' Backing tables, one per lookup editor, handed to CARGAR_COMBOBOX, which decides what they
    ''' hold.
    ''' </summary>
    Dim tblRubros As New DataTable("RUBROS")
    Dim tblMarcas As New DataTable("MARCAS")
    Dim tblModelos As New DataTable("MODELOS")
    Dim tblSR As New DataTable("SR")
    Dim Campos() As String

    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Each CreateDataTable wrapper passes its table, editor, source name, key column, display
    ''' column, caption and Refrescar straight to CARGAR_COMBOBOX and returns its result; Load
    ''' passes False.
    ''' </summary>
    Public Function CreateDataTableRubros(ByVal Refrescar As Boolean) As DataTable
        Dim DT_COMBO As DataTable
        DT_COMBO = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblRubros, GridLookUpEditRUBROS, "RUBROS", "ID_RUBRO", "RUBRO", "Rubros", False, Refrescar)
        Return DT_COMBO
    End Function

    Public Function CreateDataTableSR(ByVal Refrescar As Boolean) As DataTable
        Dim DT_COMBO As DataTable
        DT_COMBO = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblSR, GridLookUpEditSR, "SUBRUBROS", "ID_SR", "SR", "Subrubros", False, Refrescar)
        Return DT_COMBO
    End Function

    Public Function CreateDataTableMarcas(ByVal Refrescar As Boolean) As DataTable
        Dim DT_COMBO As DataTable
        DT_COMBO = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblMarcas, GridLookUpEditMARCAS, "MARCAS", "ID_MARCA", "MARCA", "Marcas", False, Refrescar)
        Return DT_COMBO
    End Function

    Public Function CreateDataTableModelos(ByVal Refrescar As Boolean) As DataTable
        Dim DT_COMBO As DataTable
        DT_COMBO = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblModelos, GridLookUpEditMODELOS, "MODELOS", "ID_MODELO", "MODELO", "Modelos", False, Refrescar)
        Return DT_COMBO
    End Function

    ''' <summary>
    ''' A user close is refused unless m_cancelar is True, so the title-bar close box and Alt+F4 do
    ''' nothing. Only CERRAR and GUARDAR set it, just before calling Close.
    ''' </summary>
    Private Sub RPT_FiltroStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        ElseIf m_cancelar = False Then
            USR_VariablesGlobalesProyecto.mbCancelar = True
        End If

    End Sub

    ''' <summary>
    ''' F12 and F11 run the same routines as the two BOTONERA buttons.
    ''' </summary>
    Private Sub RPT_FiltroStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub RPT_FiltroStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CreateDataTableRubros(False)
        Me.CreateDataTableSR(False)
        Me.CreateDataTableMarcas(False)
        Me.CreateDataTableModelos(False)
        ' GUARDAR skips a filter only when an editor's displayed Text is "N/A", so these starting
        ' values decide which filters apply if the user changes nothing.
        GridLookUpEditRUBROS.EditValue = 1
        GridLookUpEditMARCAS.EditValue = 1
        GridLookUpEditMODELOS.Text = 1
        GridLookUpEditSR.Text = 1

        Select Case USR_VariablesGlobalesProyecto.NombreReporte
            Case "StockFaltante"
                RadioGroupStock.Visible = True
                ' Index 1 is labelled "(Por Stock Mínimo)" by GUARDAR, index 0 "(Por Punto de
                ' Pedido)".
                RadioGroupStock.SelectedIndex = 1
        End Select

        GridLookUpEditRUBROS.Select()
    End Sub

    ''' <summary>
    ''' Restores the same starting values as Load without reloading the lookup tables.
    ''' </summary>
    Private Sub btnRESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRESET.Click
        GridLookUpEditRUBROS.EditValue = 1
        GridLookUpEditMARCAS.EditValue = 1
        GridLookUpEditMODELOS.Text = 1
        GridLookUpEditSR.Text = 1
        GridLookUpEditRUBROS.Select()
    End Sub

#Region "Botonera"

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so changing a button caption stops that button
        ' from working.
        Dim n As String = e.Button.Caption
        Select Case n
            Case "(F11) Guardar y Cerrar" : Me.GUARDAR()
            Case "(F12) Salir" : Me.CERRAR()
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Me.Close raises FormClosing with CloseReason.UserClosing, so m_cancelar must be True first
    ''' or the close would be cancelled.
    ''' </summary>
    Private Sub CERRAR()
        USR_VariablesGlobalesProyecto.mbCancelar = True
        m_cancelar = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Example: Rubro text "A" with value 3, Marca "N/A", Modelo text "B" with value 7, Subrubro
    ''' "N/A" gives "{VISTA_ARTICULOS.ID_RUBRO} = 3 AND {VISTA_ARTICULOS.ID_MODELO} = 7" and
    ''' subtitle "(Rubro: A;Modelo: B;)".
    ''' </summary>
    Private Sub GUARDAR()
        Dim SQL_WHERE As String
        Dim PONER_AND As Boolean = False
        Dim Titulo_Filtro As String

        '╔═════════════════════════════════╗
        '║  BLOQUE / ID RUBRO              ║
        '╚═════════════════════════════════╝
        '--------------------------------------------------------------------------------------------------------
        If GridLookUpEditRUBROS.Text = "N/A" Then
            ' If every editor is "N/A", the formula stays empty and the subtitle becomes "(Sin
            ' Filtrar)".
            SQL_WHERE = ""
            Titulo_Filtro = "Sin Filtrar"
        Else
            ' EditValue is concatenated unquoted, so the formula compares the field against the
            ' raw key value.
            SQL_WHERE = "{VISTA_ARTICULOS.ID_RUBRO} = " & GridLookUpEditRUBROS.EditValue
            PONER_AND = True
            Titulo_Filtro = String.Concat("Rubro: ", GridLookUpEditRUBROS.Text, ";")
        End If
        '--------------------------------------------------------------------------------------------------------
        '╔═════════════════════════════════╗
        '║  BLOQUE / ID MARCA              ║
        '╚═════════════════════════════════╝
        '--------------------------------------------------------------------------------------------------------
        If GridLookUpEditMARCAS.Text = "N/A" Then
        Else
            ' PONER_AND tracks whether a condition already exists, so " AND " is added only
            ' between conditions.
            If PONER_AND Then
                SQL_WHERE = SQL_WHERE & " AND {VISTA_ARTICULOS.ID_MARCA} = " & GridLookUpEditMARCAS.EditValue
            Else
                SQL_WHERE = "{VISTA_ARTICULOS.ID_MARCA} = " & GridLookUpEditMARCAS.EditValue
                PONER_AND = True
                ' The first condition after an "N/A" rubro clears the "Sin Filtrar" title before
                ' its own label is appended.
                Titulo_Filtro = ""
            End If
            'Se agrega al Titulo
            Titulo_Filtro = String.Concat(Titulo_Filtro, "Marca: ", GridLookUpEditMARCAS.Text, ";")
        End If
        '--------------------------------------------------------------------------------------------------------
        '╔═════════════════════════════════╗
        '║  BLOQUE / ID MODELO             ║
        '╚═════════════════════════════════╝
        '--------------------------------------------------------------------------------------------------------
        If GridLookUpEditMODELOS.Text = "N/A" Then
        Else
            If PONER_AND Then
                SQL_WHERE = SQL_WHERE & " AND {VISTA_ARTICULOS.ID_MODELO} = " & GridLookUpEditMODELOS.EditValue
            Else
                SQL_WHERE = "{VISTA_ARTICULOS.ID_MODELO} = " & GridLookUpEditMODELOS.EditValue
                PONER_AND = True
                Titulo_Filtro = ""
            End If
            'Se agrega al Titulo
            Titulo_Filtro = String.Concat(Titulo_Filtro, "Modelo: ", GridLookUpEditMODELOS.Text, ";")
        End If
        '--------------------------------------------------------------------------------------------------------
        '╔═════════════════════════════════╗
        '║  BLOQUE / ID SUBRUBRO           ║
        '╚═════════════════════════════════╝
        '--------------------------------------------------------------------------------------------------------
        If GridLookUpEditSR.Text = "N/A" Then
        Else
            If PONER_AND Then
                SQL_WHERE = SQL_WHERE & " AND {VISTA_ARTICULOS.ID_SR} = " & GridLookUpEditSR.EditValue
            Else
                SQL_WHERE = "{VISTA_ARTICULOS.ID_SR} = " & GridLookUpEditSR.EditValue
                PONER_AND = True
                Titulo_Filtro = ""
            End If
            'Se agrega al Titulo
            Titulo_Filtro = String.Concat(Titulo_Filtro, "Subrubro: ", GridLookUpEditSR.Text, ";")
        End If
        ' The stock-mode suffix is appended even with no filters, e.g. "(Sin Filtrar(Por Stock
        ' Mínimo))".
        If USR_VariablesGlobalesProyecto.NombreReporte = "StockFaltante" Then

            If RadioGroupStock.SelectedIndex = 0 Then
                Titulo_Filtro = String.Concat(Titulo_Filtro, "(Por Punto de Pedido)")
            Else
                Titulo_Filtro = String.Concat(Titulo_Filtro, "(Por Stock Mínimo)")
            End If

        End If
        ' The formula and the subtitle are left in these two text controls.
        txtFiltro.Text = SQL_WHERE

        'Nuevo Titulo
        Titulo_Filtro = String.Concat("(", Titulo_Filtro, ")")
        txtSubtitulo.Text = Titulo_Filtro

        ' False marks a confirmed filter, the opposite of CERRAR; m_cancelar again lets the close
        ' pass FormClosing.
        USR_VariablesGlobalesProyecto.mbCancelar = False
        m_cancelar = True
        Me.Close()

    End Sub


End Class
