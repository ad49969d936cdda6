Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Data

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on every close, whichever way the form is closed, so the reserved number and the shared
    ''' flags are reset even when the estimate was never saved.
    ''' </summary>
    Private Sub Presupuestos_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed 'LiberaNum
        ' Releases the "PRE" number by the text currently in txtCONTROL, so it must run before
        ' anything clears that box; if the box was edited, a different number is released.
        Sis_ControlNum.LIBERAR_NUM("PRE", txtCONTROL.Text)
        ' Drops the reference held in FG so the next opening of this screen does not reuse the
        ' closed form's state.
        FG = Nothing
        ' EnNegro is shared across the project; leaving it True would carry this screen's mode
        ' into other screens.
        USR_VariablesGlobalesProyecto.EnNegro = False
    End Sub

    ''' <summary>
    ''' Builds one value array per row for the named table. Values are copied as they are, so a NULL
    ''' column arrives as DBNull.Value, not Nothing. A column name missing from dr throws rather
    ''' than returning a blank.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Table names must match one of the cases exactly, including the space in "CP ITEMS"; any
        ' other name falls through to Nothing.
        Select Case Tabla
            Case "COMPROBANTE"
                ' Row(61) holds 62 values, indexes 0 to 61.
                Dim Row(61) As Object
                ' Unlike the other tables, this one reads columns by position through Campos.
                ' Campos must hold at least 62 names in the order listed here, or values land in
                ' the wrong slots.
                Row(0) = dr(Campos(0))  'ID_PRE int
                Row(1) = dr(Campos(1))  'FECHA_PRE DateTime
                Row(2) = dr(Campos(2))  'CONTROL_PRE nvarchar(50)
                Row(3) = dr(Campos(3))  'ID_ENTIDAD int
                Row(4) = dr(Campos(4))  'DOMICILIO nvarchar(50)
                Row(5) = dr(Campos(5))  'PATENTE nvarchar(20)
                Row(6) = dr(Campos(6))  'MARCA nvarchar(50)
                Row(7) = dr(Campos(7))  'ID_VEHICULO smallint
                Row(8) = dr(Campos(8))  'MODELO nvarchar(50)
                Row(9) = dr(Campos(9))  'AÑO char(4)
                Row(10) = dr(Campos(10)) 'MOTOR nvarchar(50)
                Row(11) = dr(Campos(11)) 'HP nvarchar(50)
                Row(12) = dr(Campos(12)) 'TC smallint
                Row(13) = dr(Campos(13)) 'INTERNO nvarchar(50)
                Row(14) = dr(Campos(14)) 'HORA_EST time
                Row(15) = dr(Campos(15)) 'COD_ACCION nvarchar(50)
                Row(16) = dr(Campos(16)) 'OPERADOR smallint
                Row(17) = dr(Campos(17)) 'NUM_AUTO nvarchar(50)
                Row(18) = dr(Campos(18)) 'ID_ACCION tinyint
                Row(19) = dr(Campos(19)) 'ORICOM bit
                Row(20) = dr(Campos(20)) 'OBSERVACIONES ntext
                Row(21) = dr(Campos(21)) 'MAIL_PRE nvarchar(50)
                Row(22) = dr(Campos(22)) 'NOMBRE_PRE nvarchar(50)
                Row(23) = dr(Campos(23)) 'M2 numeric(18,2)
                Row(24) = dr(Campos(24)) 'KG numeric(18,2)
                Row(25) = dr(Campos(25)) 'K numeric(18,2)
                Row(26) = dr(Campos(26)) 'K2 numeric(18,2)
                Row(27) = dr(Campos(27)) 'K22 numeric(18,2)
                Row(28) = dr(Campos(28)) 'K18 numeric(18,2)
                Row(29) = dr(Campos(29)) 'K30 numeric(18,2)
                Row(30) = dr(Campos(30)) 'K32 numeric(18,2)
                Row(31) = dr(Campos(31)) 'K10 numeric(18,2)
                Row(32) = dr(Campos(32)) 'KÑNC numeric(18,2)
                Row(33) = dr(Campos(33)) 'ID_ENTIDAD_DEST int
                Row(34) = dr(Campos(34)) 'DOMICILIO_DEST nvarchar(50)
                Row(35) = dr(Campos(35)) 'LOCALIDAD_DEST nvarchar(50)
                Row(36) = dr(Campos(36)) 'TRATAMIENTO_DESDE time
                Row(37) = dr(Campos(37)) 'TRATAMIENTO_HASTA time
                Row(38) = dr(Campos(38)) 'FECHA_TURNO date
                Row(39) = dr(Campos(39)) 'HORA_TURNO time
                Row(40) = dr(Campos(40)) 'ESTADO_TURNO tinyint
                Row(41) = dr(Campos(41)) 'COD_ESPERA nvarchar(50)
                Row(42) = dr(Campos(42)) 'LINK_MAPS ntext
                Row(43) = dr(Campos(43)) 'TOTAL_M2 numeric(18,2)
                Row(44) = dr(Campos(44)) 'TOTAL_KG numeric(18,2)
                Row(45) = dr(Campos(45)) 'PRESENTACION smallint
                Row(46) = dr(Campos(46)) 'ASOCIADO_AL_ENVIO nvarchar(50)
                Row(47) = dr(Campos(47)) 'HORA_ESPERA time
                Row(48) = dr(Campos(48)) 'CONFIRMADO bit
                Row(49) = dr(Campos(49)) 'ID_VIEW nvarchar(50)
                Row(50) = dr(Campos(50)) 'INTERNO_ENT nvarchar(50)
                Row(51) = dr(Campos(51)) 'REFERENCIA nvarchar(50)
                Row(52) = dr(Campos(52)) 'DERECHO_ASEG numeric(18,2)
                Row(53) = dr(Campos(53)) 'FRANQUICIA numeric(18,2)
                Row(54) = dr(Campos(54)) 'TOTAL_MO numeric(18,2)
                Row(55) = dr(Campos(55)) 'TOTAL_REP numeric(18,2)
                Row(56) = dr(Campos(56)) 'T_CRISTALES numeric(18,2)
                Row(57) = dr(Campos(57)) 'RECIBIMOS tinyint
                Row(58) = dr(Campos(58)) 'ID_HISTORIAL int
                Row(59) = dr(Campos(59)) 'PING int
                Row(60) = dr(Campos(60)) 'PTEXT nvarchar(50)
                Row(61) = dr(Campos(61)) 'PFOTOS bit
                Return Row
            ' The remaining tables read fixed column names, so they do not depend on Campos.
            Case "TC"
                Dim Row(2) As Object
                Row(0) = dr("ID_TC")            'ID_TC smallint
                Row(1) = dr("TC")               'TC varchar(50)
                Row(2) = dr("DESCRIPCION")      'DESCRIPCION text
                Return Row
            Case "ENTIDADES"
                Dim Row(3) As Object
                Row(0) = dr("ID_ENTIDAD")           'ID_ENTIDAD int
                Row(1) = dr("ENTIDAD_COMPLETA")     'ENTIDAD_COMPLETA nvarchar(50)
                Row(2) = dr("CLASE_ENTIDAD")        'CLASE_ENTIDAD nvarchar(10)
                Row(3) = dr("ACTIVO_B")             'ACTIVO_B bit
                Return Row
            Case "ARTICULOS"
                Dim Row(2) As Object
                Row(0) = dr("ID_ARTICULO")           'ID_ARTICULO smallint
                Row(1) = dr("ARTICULO")             'ARTICULO nvarchar(50)
                Row(2) = dr("BAJA_B")               'BAJA_B bit
                Return Row
            Case "ACCIONES"
                Dim Row(1) As Object
                Row(0) = dr("ID_ACCION")           'ID_ACCION tinyint
                Row(1) = dr("ACCION")              'ACCION nvarchar(50)
                Return Row
            Case "CP ITEMS"
                ' Row(12) gives 13 values. Slots 9 to 12 follow the same column-to-slot order as
                ' the rest, so callers that read by index depend on it.
                Dim Row(12) As Object
                Row(0) = dr("ID_IC")            'ID_IC int
                Row(1) = dr("ID_PRE")           'ID_PRE int
                Row(2) = dr("ID_ARTICULO")      'ID_ARTICULO smallint
                Row(3) = dr("DESCRIPCION")      'DESCRIPCION nvarchar(50)
                Row(4) = dr("PUNIT")            'PUNIT numeric(18,2)
                Row(5) = dr("CANTIDAD")         'CANTIDAD intum
                Row(6) = dr("PORC_IVA")         'PORC_IVA smallint
                Row(7) = dr("IVA")              'IVA numeric(18,2)
                Row(8) = dr("TOTAL")            'TOTAL numeric(18,2)
                Row(9) = dr("ID_PH")
                Row(10) = dr("RUBRO")
                Row(11) = dr("FUERA_B")
                Row(12) = dr("ID_ACCION")
                Return Row
            Case "VEHICULOS"
                Dim Row(2) As Object
                Row(0) = dr("ID_VEHICULO")           'ID_VEHICULO smallint
                Row(1) = dr("PATENTE")               'PATENTE nvarchar(20)
                Row(2) = dr("VEHICULO")              'VEHICULO nvarchar(50)
                Return Row
        End Select
        ' Callers must check for Nothing; it means the table name was not recognised, not that the
        ' row was empty.
        Return Nothing
    End Function

End Class
