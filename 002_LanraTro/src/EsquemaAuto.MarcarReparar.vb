Imports DevExpress.XtraEditors
Imports System.IO.File


Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Cambiar"

    ''' <summary>
    ''' CheckedChanged fires on unticking as well as ticking, so both calls run in either direction.
    ''' The number is the part's position in NombreAutoparte(); keep it equal to the number used by the
    ''' matching R checkbox where one exists.
    ''' </summary>
    Private Sub CZD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CZD.CheckedChanged
        ' 34 is ZOCALO DERECHO. The recolour runs before ENVIA_ITEM_A_PRESUPUESTO, so the box
        ' already shows its new state when the item is sent.
        CAMBIAR_COLOR(sender)
        ' This is the same position RZD passes, so both tabs point at one NombreAutoparte() entry
        ' for this part.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 34)
    End Sub

    ''' <summary>
    ''' 38 is MOLDURA PUERTA TRASERA DERECHA. Its left counterpart, CMPTI, passes 39.
    ''' </summary>
    Private Sub CMPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 38)
    End Sub

    ''' <summary>
    ''' 40 is PUERTA TRASERA DERECHA, shared with RPTD.
    ''' </summary>
    Private Sub CPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 40)
    End Sub

    ''' <summary>
    ''' 42 is VIDRIO PUERTA TRASERA DERECHA. The rear glass pair keeps right before left at 42 and
    ''' 43, unlike the front glass at 67 and 68.
    ''' </summary>
    Private Sub CVPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 42)
    End Sub

    ''' <summary>
    ''' 43 is VIDRIO PUERTA TRASERA IZQUIERDA. Only this handler passes 43.
    ''' </summary>
    Private Sub CVPTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 43)
    End Sub

    ''' <summary>
    ''' 41 is PUERTA TRASERA IZQUIERDA. The file order here runs 40, 42, 43, 41, 39, so match
    ''' handlers by number.
    ''' </summary>
    Private Sub CPTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 41)
    End Sub

    ''' <summary>
    ''' 39 is MOLDURA PUERTA TRASERA IZQUIERDA, shared with RMPTI.
    ''' </summary>
    Private Sub CMPTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 39)
    End Sub

    ''' <summary>
    ''' 35 is ZOCALO IZQUIERDO, the left pair of CZD's 34.
    ''' </summary>
    Private Sub CZI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CZI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 35)
    End Sub

    ''' <summary>
    ''' 44 is LUNETA.
    ''' </summary>
    Private Sub CLUN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLUN.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 44)
    End Sub

    ''' <summary>
    ''' 53 is MOLDURA GUARDABARRO TRASERO DERECHO. The front moulding pair uses 13 and 14.
    ''' </summary>
    Private Sub CMGTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMGTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 53)
    End Sub

    ''' <summary>
    ''' 54 is MOLDURA GUARDABARRO TRASERO IZQUIERDO.
    ''' </summary>
    Private Sub CMGTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMGTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 54)
    End Sub

    ''' <summary>
    ''' 49 is NEUMATICO TRASERO DERECHO. The front tyres use 18 and 19.
    ''' </summary>
    Private Sub CNETD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CNETD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 49)
    End Sub

    ''' <summary>
    ''' 50 is NEUMATICO TRASERO IZQUIERDO.
    ''' </summary>
    Private Sub CNETI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CNETI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 50)
    End Sub

    ''' <summary>
    ''' 47 is LLANTA TRASERA DERECHA.
    ''' </summary>
    Private Sub CLLTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLLTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 47)
    End Sub

    ''' <summary>
    ''' 48 is LLANTA TRASERA IZQUIERDA.
    ''' </summary>
    Private Sub CLLTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLLTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 48)
    End Sub

    ''' <summary>
    ''' 45 is TAZA RUEDA TRASERA DERECHA. The rear block runs hub cap 45-46, wheel 47-48, tyre
    ''' 49-50, the reverse of the front block with tyre 18-19, wheel 20-21 and hub cap 22-23.
    ''' </summary>
    Private Sub CTRTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CTRTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 45)
    End Sub

    ''' <summary>
    ''' 46 is TAZA RUEDA TRASERA IZQUIERDA.
    ''' </summary>
    Private Sub CTRTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CTRTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 46)
    End Sub

    ''' <summary>
    ''' 55 is GUARDA FANGO TRASERO DERECHO. It is a separate entry from the rear GUARDABARRO pair at
    ''' 51 and 52.
    ''' </summary>
    Private Sub CGFTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGFTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 55)
    End Sub

    ''' <summary>
    ''' 56 is GUARDA FANGO TRASERO IZQUIERDO.
    ''' </summary>
    Private Sub CGFTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGFTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 56)
    End Sub

    ''' <summary>
    ''' 52 is the left rear GUARDABARRO. Its handler sits before the right one (51) in the file.
    ''' </summary>
    Private Sub CGTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 52)
    End Sub

    ''' <summary>
    ''' 51 is GUARDABARRO TRASERO DERECHO.
    ''' </summary>
    Private Sub CGTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 51)
    End Sub

    ''' <summary>
    ''' 62 is PORTON TRASERO DERECHO and 63 is its left pair. CPT passes 64 for the entry with no
    ''' side.
    ''' </summary>
    Private Sub CPOTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPOTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 62)
    End Sub

    ''' <summary>
    ''' 63 is PORTON TRASERO IZQUIERDO.
    ''' </summary>
    Private Sub CPOTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPOTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 63)
    End Sub

    ''' <summary>
    ''' 61 is TAPA BAUL.
    ''' </summary>
    Private Sub CTB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CTB.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 61)
    End Sub

    ''' <summary>
    ''' 59 is FARO TRASERO DERECHO.
    ''' </summary>
    Private Sub CFTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CFTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 59)
    End Sub

    ''' <summary>
    ''' 60 is FARO TRASERO IZQUIERDO.
    ''' </summary>
    Private Sub CFTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CFTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 60)
    End Sub

    ''' <summary>
    ''' 58 is PARAGOLPE TRASERO IZQUIERDO. Its handler comes before the right one, as with CGTI.
    ''' </summary>
    Private Sub CPTTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPTTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 58)
    End Sub

    ''' <summary>
    ''' 57 is PARAGOLPE TRASERO DERECHO.
    ''' </summary>
    Private Sub CPTTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPTTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 57)
    End Sub


    ''' <summary>
    ''' 64 is PORTON TRASERO, kept apart from the sided entries 62 and 63.
    ''' </summary>
    Private Sub CPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 64)
    End Sub

    ''' <summary>
    ''' 65 is CUBRE PORTON TRASERO.
    ''' </summary>
    Private Sub CCPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CCPT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 65)
    End Sub

    ''' <summary>
    ''' 66 is PARAGOLPE TRASERO with no side, a separate entry from 57 and 58, so each of the three
    ''' gets its own code and description.
    ''' </summary>
    Private Sub CPAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPAT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 66)
    End Sub

#End Region

#Region "Carga de Item"

    ''' <summary>
    ''' Inserts one new ARTICULOS row for the part at Indice. The class comes from the selected tab,
    ''' and every other column gets either a fixed default or a lookup result. It reads
    ''' NombreAutoparte(Indice), Campos(1) to Campos(36) and sender.Text, so all three must be set before the
    ''' call.
    ''' </summary>
    Private Sub AGREGA_NUEVO_ITEM_A_TABLA(ByVal sender As Object, ByVal Indice As Integer)

        ' The empty start is always replaced, because one of the two branches below assigns it, so
        ' the insert only ever sees "C" or "R".
        Dim CLASE_ARTICULO As String = ""
        ' Tab 0 gives class "C" and the CAMBIAR subgroup, while any other tab gives "R" and
        ' REPARAR. The class also prefixes the stored code and control text.
        If SOLAPAS.SelectedTabPageIndex = 0 Then
            ' Tab 0 is the only index that yields "C"; every other tab index falls to the Else
            ' branch.
            CLASE_ARTICULO = "C"
        Else
            CLASE_ARTICULO = "R"
        End If

        ' This object is only used for the server date in value 1. It is cleared after a
        ' successful insert and left alone when the Catch runs.
        Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales

        ' One Try covers building the statement, the lookups and the insert. The first exception
        ' stops the method there, so a failed lookup never reaches the database and no row is
        ' added.
        Try
            ' Using disposes the connection when the block ends, both after a normal insert and
            ' when an exception leaves the block for the Catch.
            Using connect As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
            ' This first command object is replaced by one built from the finished text and the
            ' open connection, so only that later object receives parameters and runs.
            Dim comando As New SqlClient.SqlCommand
            Dim instruccion As String
            Dim resultado As SqlClient.SqlDataReader

            ' Columns are paired with values by position only: Campos(1) receives the server date,
            ' Campos(2) @TEXTO_CONTROL, Campos(3) @CODIGO_ITEM, Campos(4) @DESCRIPCION_ITEM, and
            ' so on through Campos(36), which receives the final 0. Adding, removing or reordering
            ' a column means changing the value list at the same position.
            instruccion = "insert into [ARTICULOS] ("
            ' Column names are joined into the SQL text unchanged, starting at Campos(1), so each
            ' entry must be a valid ARTICULOS column name as written.
            instruccion = instruccion & Campos(1) & ","
            instruccion = instruccion & Campos(2) & ","
            instruccion = instruccion & Campos(3) & ","
            ' Campos(4) pairs with @DESCRIPCION_ITEM, the part name without the class prefix.
            instruccion = instruccion & Campos(4) & ","
            ' Campos(5) to Campos(11) pair with the seven lookup results, in the order RUBROS,
            ' MARCAS, MODELOS, MONEDAS, UNIDADES MEDIDA, TASAS IVA and VISTA ENTIDADES PROVEEDOR.
            instruccion = instruccion & Campos(5) & ","
            instruccion = instruccion & Campos(6) & ","
            instruccion = instruccion & Campos(7) & ","
            instruccion = instruccion & Campos(8) & ","
            instruccion = instruccion & Campos(9) & ","
            instruccion = instruccion & Campos(10) & ","
            instruccion = instruccion & Campos(11) & ","
            instruccion = instruccion & Campos(12) & ","
            instruccion = instruccion & Campos(13) & ","
            instruccion = instruccion & Campos(14) & ","
            instruccion = instruccion & Campos(15) & ","
            instruccion = instruccion & Campos(16) & ","
            instruccion = instruccion & Campos(17) & ","
            instruccion = instruccion & Campos(18) & ","
            instruccion = instruccion & Campos(19) & ","
            instruccion = instruccion & Campos(20) & ","
            instruccion = instruccion & Campos(21) & ","
            instruccion = instruccion & Campos(22) & ","
            instruccion = instruccion & Campos(23) & ","
            instruccion = instruccion & Campos(24) & ","
            ' Campos(25) pairs with the SUBRUBROS lookup, the only value whose source depends on
            ' the tab.
            instruccion = instruccion & Campos(25) & ","
            instruccion = instruccion & Campos(26) & ","
            instruccion = instruccion & Campos(27) & ","
            instruccion = instruccion & Campos(28) & ","
            instruccion = instruccion & Campos(29) & ","
            instruccion = instruccion & Campos(30) & ","
            instruccion = instruccion & Campos(31) & ","
            instruccion = instruccion & Campos(32) & ","
            instruccion = instruccion & Campos(33) & ","
            instruccion = instruccion & Campos(34) & ","
            instruccion = instruccion & Campos(35) & ","
            ' The last column has no trailing comma, so the list closes cleanly before the values
            ' start.
            instruccion = instruccion & Campos(36)
            ' From here values are appended in the same order as the columns above. Counting them
            ' is the only check that each one lands in the column it was meant for.
            instruccion = instruccion & ") values ("

            ' Unlike the three values that follow, the date is written into the statement as a
            ' quoted literal, so the text from FORMATO_FECHA must be a form SQL Server can parse.
            instruccion = instruccion & "'" & SIS_FuncionesGenerales.FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False)) & "',"

            ' The three item texts are bound by name at the Parameters calls below, after the
            ' statement is complete.
            instruccion = instruccion & "@TEXTO_CONTROL,"

            ' Value 3, bound later to class, hyphen and part name.
            instruccion = instruccion & "@CODIGO_ITEM,"

            ' Value 4, bound later to the bare part name.
            instruccion = instruccion & "@DESCRIPCION_ITEM,"

            ' Each lookup result is placed in the statement as returned, with no quotes added
            ' here, so whatever it returns becomes part of the SQL text as is.
            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE\OT", True) & ","

            ' Values 6 to 11 each come from the same lookup call with a different table and
            ' columns. Each result is joined as raw text followed by a comma.
            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True) & ","

            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True) & ","

            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & ","

            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True) & ","

            ' The "21" is passed as text like the other arguments. What the lookup returns becomes
            ' value 10.
            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True) & ","

            ' Value 11 is the last of the leading lookups. After it come the fixed defaults for
            ' Campos(12) onward.
            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True) & ","

            ' Values 12 and 13 are empty string literals.
            instruccion = instruccion & "'',"
            instruccion = instruccion & "'',"
            ' Values 14 to 18 are zeros. The blank line below does not break the count.
            instruccion = instruccion & "0,"

            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            ' Both fixed dates use 01/01, which reads the same as day/month or month/day, so this
            ' placeholder does not depend on the server's date order.
            instruccion = instruccion & "'01/01/1900',"
            ' Value 20, the second of the two adjacent fixed dates, values 19 and 20.
            instruccion = instruccion & "'01/01/1900',"
            ' Values 21 to 23 are zeros, and value 24 below is an empty string.
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            instruccion = instruccion & "'',"

            ' This is value 25, paired with Campos(25); the subgroup follows the class chosen from
            ' the tab.
            If CLASE_ARTICULO = "C" Then
                ' Class "C" looks up the CAMBIAR entry.
                instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True) & ","
            Else
                ' This branch runs for every class but "C", which here means only "R", and looks
                ' up REPARAR.
                instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "REPARAR", True) & ","
            End If
            ' Value 26.
            instruccion = instruccion & "0,"
            ' Value 27 is a third fixed date in the same 01/01 form as values 19 and 20.
            instruccion = instruccion & "'01/01/1900',"
            ' Values 28 to 30 follow: an empty string and two zeros.
            instruccion = instruccion & "'',"
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"

            ' Values 31 and 32: an empty string and a zero.
            instruccion = instruccion & "'',"
            instruccion = instruccion & "0,"
            ' Value 33 is the last lookup, paired with Campos(33).
            instruccion = instruccion & USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True) & ","

            ' Values 34 and 35, then the closing value 36.
            instruccion = instruccion & "0,"
            instruccion = instruccion & "0,"
            ' Last value, with no trailing comma. The list holds exactly 36 values to match
            ' Campos(1) to Campos(36).
            instruccion = instruccion & "0"

            ' The statement text is now complete, apart from the three named parameters.
            instruccion = instruccion & ")"

            ' The connection opens only after every lookup and the date call have returned, so a
            ' failure in any of them throws before this connection is opened.
            connect.Open()
            ' Parameters must be added to this object, because it is the one that runs the
            ' finished statement.
            comando = New SqlClient.SqlCommand(instruccion, connect)
            ' sender is typed Object, so .Text is resolved at run time and the sender must expose
            ' a Text property. For class "C" and a checkbox whose text is "ABC" this stores
            ' "C-XABC".
            comando.Parameters.AddWithValue("@TEXTO_CONTROL", CLASE_ARTICULO & "-X" & sender.Text)
            ' With class "R" and NombreAutoparte(Indice) = "XYZ" the code is "R-XYZ"; a Nothing entry gives
            ' just "R-".
            comando.Parameters.AddWithValue("@CODIGO_ITEM", CLASE_ARTICULO & "-" & NombreAutoparte(Indice))
            ' If() turns a Nothing entry into an empty string, so this parameter always carries a
            ' string.
            comando.Parameters.AddWithValue("@DESCRIPCION_ITEM", If(NombreAutoparte(Indice), ""))
            ' Runs the insert. An SQL error, such as a lookup result that isn't valid SQL text or
            ' a column count mismatch, is raised here and handled by the Catch.
            resultado = comando.ExecuteReader()
            End Using

            ' Reached only when nothing above threw. On failure the Catch runs instead and this
            ' line is skipped.
            Funciones = Nothing

        Catch ex As Exception
            ' Any failure in the lookups, the date call or the insert ends here, and its message is
            ' shown to the user.
            XtraMessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Handlers with the R prefix pass 1 to 42, those with the C prefix pass 34 to 66. Where both
    ''' show the same part the number is shared (RZD and CZD both pass 34, RVPTD and CVPTD both 42),
    ''' so NombreAutoparte() holds one entry per part, not one per tab.
    ''' </summary>
    Private Sub RRFAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RRFAD.CheckedChanged
        ' 1 is REJILLA FARO AUXILIAR DERECHO, the same number CRFAD passes. Unlike the C handlers,
        ' the R handlers here appear in strict numeric order from 1 to 42.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 1)
    End Sub

    Private Sub RRFAI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RRFAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 2)
    End Sub

    Private Sub RREJI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RREJI.CheckedChanged
        ' 3 is REJILLA INFERIOR.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 3)
    End Sub

    Private Sub RFAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RFAD.CheckedChanged
        ' 4 is FARO AUXILIAR DERECHO.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 4)
    End Sub

    Private Sub RFAI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RFAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 5)
    End Sub

    Private Sub RPAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPAD.CheckedChanged
        ' 6 is PARAGOLPE DELANTERO, a single entry with no side. The rear bumper instead has 57,
        ' 58 and 66.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 6)
    End Sub

    Private Sub ROD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ROD.CheckedChanged
        ' 7 is OPTICA DERECHA.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 7)
    End Sub

    Private Sub ROI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ROI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 8)
    End Sub

    Private Sub RGFDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGFDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 9)
    End Sub

    Private Sub RGFDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGFDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 10)
    End Sub

    Private Sub RGDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 11)
    End Sub

    Private Sub RGDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 12)
    End Sub

    Private Sub RMGDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMGDD.CheckedChanged
        ' 13 is MOLDURA GUARDABARRO DEL. DERECHO, shared with CMGDD.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 13)
    End Sub

    Private Sub RMGDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMGDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 14)
    End Sub

    Private Sub RGLD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGLD.CheckedChanged
        ' 15 is GIRO LATERAL DERECHO.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 15)
    End Sub

    Private Sub RGLI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGLI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 16)
    End Sub

    Private Sub RCAPO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCAPO.CheckedChanged
        ' 17 is CAPO.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 17)
    End Sub

    Private Sub RNEDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RNEDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 18)
    End Sub

    Private Sub RNEDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RNEDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 19)
    End Sub

    Private Sub RLLDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RLLDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 20)
    End Sub

    Private Sub RLLDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RLLDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 21)
    End Sub

    Private Sub RTRDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTRDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 22)
    End Sub

    Private Sub RTRDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTRDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 23)
    End Sub

    Private Sub RED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RED.CheckedChanged
        ' 24 is ESPEJO DERECHO, the same position CED passes.
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 24)
    End Sub

    Private Sub REI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 25)
    End Sub

    Private Sub RCEDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCEDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 26 is CARCAZA ESPEJO DEL. DERECHO.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 26)
    End Sub

    Private Sub RCEDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCEDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 27)
    End Sub

    Private Sub RMPDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 28 is MOLDURA PUERTA DEL. DERECHA.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 28)
    End Sub

    Private Sub RMPDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 29)
    End Sub

    Private Sub RPDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 30 is PUERTA DELANTERA DERECHA. The R handlers stop at 42, so the front door glass at 67
        ' and 68 is reached only through CVPDI and CVPDD.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 30)
    End Sub

    Private Sub RPDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 31)
    End Sub

    Private Sub RPAR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPAR.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 32 is PARABRISA, shared with CPAR.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 32)
    End Sub

    Private Sub RTECH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTECH.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 33 is TECHO.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 33)
    End Sub

    Private Sub RZD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RZD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 34 is ZOCALO DERECHO, the same number CZD passes.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 34)
    End Sub

    Private Sub RZI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RZI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 35)
    End Sub

    Private Sub RLAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RLAD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 36 is LATERAL DERECHO.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 36)
    End Sub

    Private Sub RLAI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RLAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 37)
    End Sub

    Private Sub RMPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 38 is MOLDURA PUERTA TRASERA DERECHA, shared with CMPTD.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 38)
    End Sub

    Private Sub RMPTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 39)
    End Sub

    Private Sub RPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 40 is PUERTA TRASERA DERECHA.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 40)
    End Sub

    Private Sub RPTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 41)
    End Sub

    Private Sub RVPTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RVPTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ' 42 is the highest position any R handler here passes. CVPTD passes the same 42.
        ENVIA_ITEM_A_PRESUPUESTO(sender, 42)
    End Sub

End Class
