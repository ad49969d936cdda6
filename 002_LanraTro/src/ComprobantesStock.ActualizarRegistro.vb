Imports Securaty


Imports System.Data.SqlClient
Imports System.Management

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars


Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.UI


Imports DevExpress.XtraNavBar

Partial Public Class ComprobantesStock
    Inherits XtraForm

#Region "FUNCION_PRIMARIAS DE MANTENIMIENTO DE LISTA"

    ''' <summary>
    ''' Validates the form, rewrites the existing CS header row identified by IdNexoItemLocal, and
    ''' can post current-account and debit/credit notice records. It then applies each grid row to
    ''' ARTICULOS.EXISTENCIA_REAL and the kardex. Returns True only when every step finishes. A
    ''' False return or an exception leaves the statements already executed in the database, because
    ''' nothing here runs inside a transaction.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try


            ' An empty date is filled with the server date before the comparison below, so a blank
            ' field never fails the date check.
            If txtFechaComprobante.Text = "" Then txtFechaComprobante.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))

            ' Both sides pass through FORMATO_FECHA and CDate the same way, so a date equal to the
            ' server's passes and only a strictly later one is rejected.
            If CDate(txtFechaComprobante.Text) > CDate(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
                If XtraMessageBox.Show("La fecha del comprobante no puede ser superior que la fecha del actual.", "Validación", _
                                       MessageBoxButtons.OK, _
                                       MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                    ' Focus goes back to the date field and the save is abandoned before anything
                    ' is written.
                    txtFechaComprobante.Select()

                    Return False

                End If
            End If

            ' When the client selector is hidden, the header is linked to the entity named 'N/A'
            ' of type Cliente instead. Either way, ID_ENTIDAD in the UPDATE below is filled from
            ' EditValue.
            If GridLookUpEditEntidades.Visible = True Then

                If GridLookUpEditEntidades.Text = "" Then

                    If XtraMessageBox.Show("Debe ingresar el cliente asociado al comprobante de stock.", "Validación", _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                        GridLookUpEditEntidades.Select()

                        Return False

                    End If

                End If

            Else

                ' DEVOLUCION_PRIMARIA_SQL runs the query and hands back the ID_ENTIDAD column,
                ' which becomes the lookup's selected value.
                GridLookUpEditEntidades.EditValue = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ENTIDAD,TIPO_ENTIDAD from [ENTIDADES] WHERE ENTIDAD='N/A' AND TIPO_ENTIDAD='Cliente'", "ID_ENTIDAD")


            End If

            ' CDbl throws on empty or non-numeric text. That case ends in the Catch below with an
            ' error box and a False result, not this validation message.
            If CDbl(txtTotal.Text) <= 0 Then

                If XtraMessageBox.Show("La cantidad de items del comprobante no puede ser menor o igual a cero.", "Validación", _
                                       MessageBoxButtons.OK, _
                                       MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                    Return False

                End If

            End If


            If ComprobanteStock = "TRA" Then

                ' Transfers need two different deposits. The test compares the raw EditValue of
                ' both lookups.
                If GridLookUpEditDEP_ORIG.EditValue = GridLookUpEditDEP_DEST.EditValue Then

                    If XtraMessageBox.Show("El depósito de origen debe ser distinto al depósito destino.", "Validación", _
                                                                MessageBoxButtons.OK, _
                                                                MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                        GridLookUpEditDEP_ORIG.Focus()

                        Return False

                    End If

                End If

            End If

            Dim V_CONEXIONSQLLOCAL As New SqlConnection(CadenaConexionSQLWindows)
            Dim V_COMANDOSQLLOCAL As New SqlCommand

            Dim V_SQL As String
            Dim V_MATRIZ As String

            Dim V_CANTIDAD_ARTICULO As Double

            Dim V_ID_ARTICULO As Integer

            ' The UPDATE is built by concatenation. Text fields go through Replace so a single
            ' quote is doubled and cannot end the literal early. Numeric fields are inserted as
            ' converted values.
            V_SQL = "update [CS] SET "
            V_SQL = V_SQL & "[FECHA]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaComprobante.Text) & "',"
            V_SQL = V_SQL & "[ID_USUARIO]=" & IdUsuarioActivo & ","
            ' Each of the five stock voucher types writes a fixed ID_TC value. A ComprobanteStock
            ' outside these five adds no ID_TC assignment, so that column keeps its old value.
            Select Case ComprobanteStock
                Case "CIN"
                    V_SQL = V_SQL & "[ID_TC]=20,"

                Case "AJU"
                    V_SQL = V_SQL & "[ID_TC]=24,"


                Case "ENT"
                    V_SQL = V_SQL & "[ID_TC]=22,"

                Case "SAL"
                    V_SQL = V_SQL & "[ID_TC]=21,"

                Case "TRA"
                    V_SQL = V_SQL & "[ID_TC]=23,"
            End Select

            V_SQL = V_SQL & "[LETRA]='" & Replace(txtLETRA.Text, "'", "''") & "',"
            ' CInt throws on an empty or non-numeric talonario or number, which sends control to
            ' the Catch.
            V_SQL = V_SQL & "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","
            V_SQL = V_SQL & "[NRO]=" & CInt(txtNroComprobante.Text) & ","
            V_SQL = V_SQL & "[ID_DEP_ORIG]=" & GridLookUpEditDEP_ORIG.EditValue & ","
            V_SQL = V_SQL & "[ID_DEP_DEST]=" & GridLookUpEditDEP_DEST.EditValue & ","
            V_SQL = V_SQL & "[OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
            V_SQL = V_SQL & "[TOTAL]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtTotal.Text) & ","
            ' CONTROL and REFERENCIA get the same key: type, "-X-", talonario, "-" and number. For
            ' example, ENT with talonario 0001 and number 00000012 gives ENT-X-0001-00000012. The
            ' kardex calls below build the same text without quote doubling.
            V_SQL = V_SQL & "[CONTROL]='" & ComprobanteStock & "-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "',"
            V_SQL = V_SQL & "[REFERENCIA]='" & ComprobanteStock & "-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "',"
            ' The header is always reset to the state whose EC is 'ABIERTO' and is marked not
            ' annulled.
            V_SQL = V_SQL & "[ID_EC]=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * from [ESTADOS COMPROBANTE] where EC='ABIERTO'", "ID_EC") & ","
            V_SQL = V_SQL & "[ANULADO_B]=0,"
            V_SQL = V_SQL & "[TM]='" & TipoMovimiento & "',"

            ' Campos(16) supplies the column name for the valorized flag. The checkbox maps to 1
            ' when checked and 0 otherwise.
            If CheckBoxVALORIZADO.CheckState = CheckState.Checked Then

                V_SQL = V_SQL & "[" & Campos(16) & "]=1,"

            Else

                V_SQL = V_SQL & "[" & Campos(16) & "]=0,"

            End If

            V_SQL = V_SQL & "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue

            ' IdNexoItemLocal selects the row to change. This method only updates the header and
            ' never inserts it.
            V_SQL = V_SQL & " where ID_CS=" & IdNexoItemLocal

            V_CONEXIONSQLLOCAL.Open()
            V_COMANDOSQLLOCAL = New SqlCommand(V_SQL, V_CONEXIONSQLLOCAL)

            Dim V_READERLOCAL As SqlDataReader

            ' ExecuteReader runs the UPDATE. The reader is closed at once because no rows are
            ' read, and the connection is closed before the helper calls below open their own.
            V_READERLOCAL = V_COMANDOSQLLOCAL.ExecuteReader
            V_READERLOCAL.Close()
            V_CONEXIONSQLLOCAL.Close()
            System.Threading.Thread.Sleep(1500)

            ' With CTACTESTK set to "S", an entry posts a credit-side account record and an exit
            ' posts a debit-side one. mbAvisoDebito must be set before the call because
            ' AgregarComprobanteCtaCte reads it to choose the talonario, the sequence and the
            ' DEBE/HABER side.
            If USR_SQL.PARAMETRO_SISTEMA("CTACTESTK") = "S" Then
                If ComprobanteStock = "ENT" Then

                    mbAvisoDebito = False
                    AgregarComprobanteCtaCte()

                End If

                If ComprobanteStock = "SAL" Then

                    mbAvisoDebito = True
                    AgregarComprobanteCtaCte()

                End If

            End If

            ' AgregarComprobanteDC reuses Talonario, NroMOV, Referencia and mbAvisoDebito, so it
            ' must run after AgregarComprobanteCtaCte. It is called for every voucher type
            ' whenever CTACTESTK is "S".
            If USR_SQL.PARAMETRO_SISTEMA("CTACTESTK") = "S" Then
                AgregarComprobanteDC()
            End If

            If USR_SQL.PARAMETRO_SISTEMA("CTACTESTK") = "S" Then

                ' The client name is prefixed only once, since StartsWith stops it doubling on a
                ' repeat save. The CS row has already been written, so the prefixed text only
                ' reaches the kardex observations passed below.
                If Not txtObservaciones.Text.StartsWith(GridLookUpEditEntidades.Text & " / ") Then txtObservaciones.Text = GridLookUpEditEntidades.Text & " / " & txtObservaciones.Text

            End If


            ' REALIZAMOS LOS MOVIMIENTOS DE STOCK DE LOS ARTICULOS

            Dim V_PRECIO As Double
            ' bl_MOVIMIENTO is passed to MOVIMIENTO_KARDEX. The branches below set it True when
            ' stock goes out (SAL, AJU with TM_ITEM "S", the TRA origin) and False when stock
            ' comes in.
            Dim bl_MOVIMIENTO As Boolean

            Dim V_DEP_DESC As String

            ' V_PRECIO stays 0 for the whole loop, so the kardex calls receive a price of 0. PUNIT
            ' is written only into ARTICULOS.PRECIO_COSTO.
            V_PRECIO = 0

            ' Recomputed here from the checkbox so the loop does not depend on the CheckedChanged
            ' handler having fired.
            Valorizado = IIf(CheckBoxVALORIZADO.CheckState = CheckState.Checked, True, False)

            ' The upper bound RowCount - 2 stops one row short, so the last grid row is never
            ' applied to stock.
            For I = 0 To GridViewITEMS.RowCount - 2

                V_ID_ARTICULO = CInt(GridViewITEMS.GetRowCellValue(I, "ID_ARTICULO"))

                USR_SQL.DEVOLUCION_DETALLE_ARTICULO(V_ID_ARTICULO)

                ' When the stock lookup returns the text "...", the current quantity is taken as
                ' 0; otherwise it is converted with CDbl. In that second case the same query runs
                ' twice.
                If USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & V_ID_ARTICULO, "EXISTENCIA_REAL") = "..." Then

                    V_CANTIDAD_ARTICULO = 0

                Else

                    V_CANTIDAD_ARTICULO = CDbl(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & V_ID_ARTICULO, "EXISTENCIA_REAL"))

                End If

                ' The description of the row's deposit, passed with the deposit id to the kardex.
                V_DEP_DESC = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_DEPOSITO,DEPOSITO_COMPLETO from [VISTA DEPOSITOS] where ID_DEPOSITO=" & GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO"), "DEPOSITO_COMPLETO")

                ' Each branch writes an absolute new EXISTENCIA_REAL computed from the value read
                ' above. For example, 10 in stock with CANTIDAD 3 gives 13 for CIN or ENT and 7
                ' for SAL.
                Select Case ComprobanteStock
                    Case "CIN"

                        ' Valorized vouchers also overwrite PRECIO_COSTO with the row's PUNIT in
                        ' the same statement. A False from EJECUTAR_SQL ends the method, with
                        ' earlier rows already applied.
                        If Valorizado = True Then

                            V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                            If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                ' The GoTo only skips the Else branch. It lands on the label at
                                ' the end of the If, the same place a normal fall-through reaches.
                                GoTo RG1

                            Else

                                Return False

                            End If

                        Else

                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then
                                Return False
                            End If

RG1:

                        End If

                        bl_MOVIMIENTO = False
                        System.Threading.Thread.Sleep(50)

                        ' A kardex movement is recorded only for articles whose KARDEX_B is 1. The
                        ' stock update above happens either way.
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then

                            USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, CInt(GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO")), V_DEP_DESC, V_PRECIO, 1, Valorizado)

                        End If

                    Case "ENT"

                        If Valorizado = True Then

                            V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                            If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                GoTo RG3

                            Else

                                Return False

                            End If

                        Else

                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                Return False

                            End If

RG3:

                        End If

                        System.Threading.Thread.Sleep(50)

                        bl_MOVIMIENTO = False
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then

                            USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, CInt(GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO")), V_DEP_DESC, V_PRECIO, 1, Valorizado)

                        End If

                    Case "SAL"

                        If Valorizado = True Then

                            V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                            If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                GoTo RG4

                            Else

                                Return False

                            End If

                        Else

                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                Return False

                            End If

RG4:

                        End If

                        bl_MOVIMIENTO = True
                        System.Threading.Thread.Sleep(50)

                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then

                            USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, CInt(GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO")), V_DEP_DESC, V_PRECIO, 1, Valorizado)

                        End If


                    Case "AJU"


                        ' Adjustments take their direction from each row: TM_ITEM "S" subtracts
                        ' the quantity and any other value adds it. ToString throws if the cell
                        ' holds Nothing.
                        If GridViewITEMS.GetRowCellValue(I, "TM_ITEM").ToString = "S" Then

                            bl_MOVIMIENTO = True


                            If Valorizado = True Then

                                V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                            SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                                If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                    GoTo RG5

                                Else

                                    Return False

                                End If

                            Else

                                If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                    Return False

                                End If

                            End If


                        Else

                            bl_MOVIMIENTO = False

                            If Valorizado = True Then

                                V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                            SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                                If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                    GoTo RG5

                                Else

                                    Return False

                                End If

                            Else

                                If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                    Return False

                                End If

                            End If


                        End If

RG5:


                        System.Threading.Thread.Sleep(50)

                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then

                            ' This adjustment call passes a literal 0 price instead of V_PRECIO.
                            ' Both values are 0.
                            USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, CInt(GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO")), V_DEP_DESC, 0, 1, Valorizado)

                        End If


                    ' A transfer first subtracts from the article's single EXISTENCIA_REAL and
                    ' logs the origin movement. It then re-reads the value and adds the same
                    ' quantity back, so the stored total ends unchanged: 10 with CANTIDAD 3
                    ' becomes 7, is read again as 7 and is written back as 10.
                    Case "TRA"

                        If Valorizado = True Then

                            V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                            If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                GoTo RG6

                            Else

                                Return False

                            End If

                        Else

                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO - CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                Return False

                            End If

                        End If

RG6:
                        ' ESTE SUSTRAEMOS DEL DEPOSITO ORIGEN
                        System.Threading.Thread.Sleep(10)

                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then

                            bl_MOVIMIENTO = True
                            ' The origin side of the transfer uses the row's ID_DEPOSITO and its
                            ' description.
                            USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, CInt(GridViewITEMS.GetRowCellValue(I, "ID_DEPOSITO")), V_DEP_DESC, V_PRECIO, 1, Valorizado)

                        End If

                        ' ACTUALIZAMOS STOCK RELATIVO PRIMERO
                        System.Threading.Thread.Sleep(10)

                        ' The value is re-read from the database instead of reusing
                        ' V_CANTIDAD_ARTICULO, so the addition starts from the value just written.
                        V_CANTIDAD_ARTICULO = CDbl(USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & V_ID_ARTICULO, "EXISTENCIA_REAL"))

                        System.Threading.Thread.Sleep(10)
                        If Valorizado = True Then

                            V_MATRIZ = "update [ARTICULOS] set PRECIO_COSTO=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewITEMS.GetRowCellValue(I, "PUNIT")) & ",EXISTENCIA_REAL=" & _
                                        SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO

                            If USR_SQL.EJECUTAR_SQL(V_MATRIZ) = True Then

                                GoTo RG7

                            Else

                                Return False

                            End If

                        Else

                            If USR_SQL.EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(V_CANTIDAD_ARTICULO + CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD"))) & " WHERE ID_ARTICULO=" & V_ID_ARTICULO) = False Then

                                Return False

                            End If

                        End If

RG7:


                        System.Threading.Thread.Sleep(50)
                        ' ESTE DEPOSITO INCREMENTAMOS EN EL DEPOSITO DESTINO
                        bl_MOVIMIENTO = False
                        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & V_ID_ARTICULO & " AND KARDEX_B=1") > 0 Then
                        ' The destination side uses the header's destination lookup value and
                        ' display text, not the row's deposit.
                        USR_SQL.MOVIMIENTO_KARDEX(V_ID_ARTICULO, CDbl(GridViewITEMS.GetRowCellValue(I, "CANTIDAD")), ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                        bl_MOVIMIENTO, Replace(txtObservaciones.Text, "´", ""), False, 0, GridLookUpEditDEP_DEST.EditValue, _
                        GridLookUpEditDEP_DEST.Text, V_PRECIO, 1, Valorizado)
                        End If


                End Select

            Next I


            V_CONEXIONSQLLOCAL.Close()

            ' For a new voucher, the header id is published through ValorNuevoSimple.
            If mbAddNewFlag = True Then
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = IdNexoItemLocal
            End If

            Return True

        Catch ex As Exception
            ' Any exception, including conversion errors from the checks above, shows its message
            ' and returns False. Statements already executed are not undone.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ACTUALIZAR_REGISTRO = False

        End Try

    End Function

#End Region

End Class
