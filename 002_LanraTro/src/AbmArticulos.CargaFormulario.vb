' Builds the article form's working data when it loads, then sets up the screen for either add or
' modify mode. Shared flags and marker values decide the mode and which fields start locked. All
' lookup tables are filled before CreateDataTable() runs, and the mode caption and defaults are
' applied after that. A MySQL connection is opened only as a probe to enable or disable the web
' section. CreateRow turns a DataRow into an object array for either the form's own table or
' PROVEEDORES.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns


Partial Public Class AbmArticulos
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub AbmArticulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ModoAddSimple can only switch add mode on; when it is False, mbAddNewFlag keeps whatever
        ' value it already had.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' The "+#" marker locks GridLookUpEditSR and is then cleared, so later checks of
        ' ValorNuevoSimple no longer match it.
        If ValorNuevoSimple = "+#" Then
            GridLookUpEditSR.Enabled = False
            ValorNuevoSimple = ""
        End If

        CreateDataTableRubros(False)
        CreateDataTableSR(False)


        CreateDataTableMarcas(False)
        CreateDataTableModelos(False)
        CreateDataTableUnidadesMedida(False)
        CreateDataTableMonedas(False)
        CreateDataTableTasasIva(False)
        CreateDataTablePROVEEDORES(False)
        CreateDataTableUT(False)
        CreateDataTableCC(False)
        CreateDataTableCCC(False)
        CreateDataTable()
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - " & "NUEVO"

            Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales

            ' The three dates all start as the server date from DEVOLVER_FECHA_SERVER(False),
            ' formatted by FORMATO_FECHA; the server date is requested once per field.
            txtFechaAlta.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
            txtUltFechaCosto.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))
            txtUltFechaVenta.Text = FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))

            txtCodArticulo.Select()

            ' The "+#2" marker fills the code from CodBarras and locks that field. Focus then
            ' moves to txtArticulo, and the marker is cleared.
            If ValorNuevoSimple = "+#2" Then
                txtCodArticulo.Text = CodBarras
                txtCodArticulo.Enabled = False

                txtArticulo.Select()
                ValorNuevoSimple = ""
            End If

            CheckBoxKARDEX.Enabled = True

        Else
            Me.Text = Me.Text & " - " & "MODIFICACION"
            ' PrecioCosto keeps the cost text as shown at load, which is read after
            ' CreateDataTable() has run.
            PrecioCosto = txtPrecioCosto.Text
            GridLookUpEditSR.Enabled = False
            btnCargarMercaderia.Visible = True
            ' Codes that begin with "C-X" or "R-X" lock both the code field and the IVA rate
            ' lookup. Or evaluates both StartsWith calls.
            If txtCodArticulo.Text.StartsWith("C-X") Or txtCodArticulo.Text.StartsWith("R-X") Then
                txtCodArticulo.Enabled = False
                GridLookUpEditTASAS_IVA.Enabled = False

            End If
            txtArticulo.Select()
        End If

        ' If the connection fails, the web group is disabled; if it succeeds, the connection is
        ' closed at once.
        If CONECTAR_MYSQL_LANRATRO(CadenaConexionMySQLLanraTro) = False Then
            GroupControlWEB.Enabled = False
        Else
            DESCONECTAR_MYSQL_LANRATRO()
        End If


        Me.btnVerMovimientos.Visible = True


    End Sub


    ''' <summary>
    ''' Returns values in the same order as their source columns. Callers must handle Nothing for
    ''' any unknown table name.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            ' This case is tested first, so if NombreTabla were "PROVEEDORES", this branch would
            ' win.
            Case Me.NombreTabla

                ' values(38) holds 39 elements, with indexes 0 to 38. Campos needs at least 39
                ' entries, and each of those column names must exist in dr.
                Dim values(38) As Object

                values(0) = dr.Item(Campos(0))
                values(1) = dr.Item(Campos(1))
                values(2) = dr.Item(Campos(2))
                values(3) = dr.Item(Campos(3))
                values(4) = dr.Item(Campos(4))
                values(5) = dr.Item(Campos(5))
                values(6) = dr.Item(Campos(6))
                values(7) = dr.Item(Campos(7))
                values(8) = dr.Item(Campos(8))
                values(9) = dr.Item(Campos(9))
                values(10) = dr.Item(Campos(10))
                values(11) = dr.Item(Campos(11))
                values(12) = dr.Item(Campos(12))
                values(13) = dr.Item(Campos(13))
                values(14) = dr.Item(Campos(14))
                values(15) = dr.Item(Campos(15))
                values(16) = dr.Item(Campos(16))
                values(17) = dr.Item(Campos(17))
                values(18) = dr.Item(Campos(18))
                values(19) = dr.Item(Campos(19))
                values(20) = dr.Item(Campos(20))
                values(21) = dr.Item(Campos(21))
                values(22) = dr.Item(Campos(22))
                values(23) = dr.Item(Campos(23))
                values(24) = dr.Item(Campos(24))
                values(25) = dr.Item(Campos(25))
                values(26) = dr.Item(Campos(26))
                values(27) = dr.Item(Campos(27))
                values(28) = dr.Item(Campos(28))
                values(29) = dr.Item(Campos(29))
                values(30) = dr.Item(Campos(30))
                values(31) = dr.Item(Campos(31))
                values(32) = dr.Item(Campos(32))
                values(33) = dr.Item(Campos(33))
                values(34) = dr.Item(Campos(34))
                values(35) = dr.Item(Campos(35))
                values(36) = dr.Item(Campos(36))
                values(37) = dr.Item(Campos(37))
                values(38) = dr.Item(Campos(38))

                Return values

            Case "PROVEEDORES"

                Dim values(1) As Object

                ' Index 0 holds the entity id and index 1 holds its full name.
                values(0) = dr.Item("ID_ENTIDAD")
                values(1) = dr.Item("ENTIDAD_COMPLETA")


                Return values

            Case Else

                Return Nothing


        End Select


    End Function


End Class
