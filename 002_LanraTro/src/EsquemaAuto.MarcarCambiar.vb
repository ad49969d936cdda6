' Lets the user mark car parts as check boxes on a diagram. Each box's CheckedChanged handler
' recolours it through CAMBIAR_COLOR and passes it, with a fixed position in NombreAutoparte(), to
' ENVIA_ITEM_A_PRESUPUESTO. On load the name table is filled before CARGAR_ITEMS_DEL_PRESUPUESTO
' restores earlier items, so restored ticks flow through the same handlers. F12 runs CERRAR.
' FormClosing keeps the form open until m_cancelar, and for a user close also mbCerrar, are True.
Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Closing goes ahead only if m_cancelar is True and, for a user close, mbCerrar is also True.
    ''' Each test can only set Cancel, never clear it, so either one failing keeps the form open.
    ''' For example, with m_cancelar True and mbCerrar False, the window's close button is
    ''' cancelled, while a close with any other CloseReason goes through.
    ''' </summary>
    Private Sub EsquemaAuto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Checked whatever the close reason, so leaving m_cancelar False blocks every close,
        ' including ones started from code.
        If Not m_cancelar Then
            e.Cancel = True
        End If
        ' UserClosing covers the title-bar button, Alt+F4 and the system menu, and a plain Close()
        ' call from code also reports it. So mbCerrar must be True before CERRAR or other code
        ' closes the form that way.
        If e.CloseReason = CloseReason.UserClosing Then
            If Not mbCerrar Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keys reach this handler when KeyPreview is on or the form itself has focus. Every key but
    ''' F12 is ignored.
    ''' </summary>
    Private Sub EsquemaAuto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 is the keyboard route to CERRAR. Whether the form actually closes still
                ' depends on the two flags tested in FormClosing.
                Call CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Every position of NombreAutoparte() from 0 through 71 is filled here, so the array must hold at least
    ''' 72 entries. Each CheckedChanged handler passes one of these positions to
    ''' ENVIA_ITEM_A_PRESUPUESTO. Renumbering an entry therefore means updating the handler that
    ''' uses it.
    ''' </summary>
    Private Sub EsquemaAuto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Position 0 is a placeholder, so real parts are numbered from 1.
        NombreAutoparte(0) = "N/A"
        ' Most paired parts sit at adjacent positions, right side first and left at the next one,
        ' as with 1 and 2 here.
        NombreAutoparte(1) = "REJILLA FARO AUXILIAR DERECHO"
        NombreAutoparte(2) = "REJILLA FARO AUXILIAR IZQUIERDO"
        NombreAutoparte(3) = "REJILLA INFERIOR"
        NombreAutoparte(4) = "FARO AUXILIAR DERECHO"
        NombreAutoparte(5) = "FARO AUXILIAR IZQUIERDO"
        NombreAutoparte(6) = "PARAGOLPE DELANTERO"
        NombreAutoparte(7) = "OPTICA DERECHA"
        NombreAutoparte(8) = "OPTICA IZQUIERDA"
        ' GUARDA FANGO (9, 10) and GUARDABARRO (11, 12) are separate entries with separate
        ' handlers, CGFDD/CGFDI and CGDD/CGDI. Mixing up the two name forms sends the wrong part.
        NombreAutoparte(9) = "GUARDA FANGO DELANTERO DERECHO"
        NombreAutoparte(10) = "GUARDA FANGO DELANTERO IZQUIERDO"
        NombreAutoparte(11) = "GUARDABARRO DELANTERO DERECHO"
        NombreAutoparte(12) = "GUARDABARRO DELANTERO IZQUIERDO"
        NombreAutoparte(13) = "MOLDURA GUARDABARRO DEL. DERECHO"
        NombreAutoparte(14) = "MOLDURA GUARDABARRO DEL. IZQUIERDO"
        NombreAutoparte(15) = "GIRO LATERAL DERECHO"
        NombreAutoparte(16) = "GIRO LATERAL IZQUIERDO"
        NombreAutoparte(17) = "CAPO"
        NombreAutoparte(18) = "NEUMATICO DEL. DERECHO"
        NombreAutoparte(19) = "NEUMATICO DEL. IZQUIERDO"
        NombreAutoparte(20) = "LLANTA DELANTERA DERECHA"
        NombreAutoparte(21) = "LLANTA DELANTERA IZQUIERDA"
        NombreAutoparte(22) = "TAZA RUEDA DEL. DERECHA"
        NombreAutoparte(23) = "TAZA RUEDA DEL. IZQUIERDA"
        NombreAutoparte(24) = "ESPEJO DERECHO"
        NombreAutoparte(25) = "ESPEJO IZQUIERDO"
        NombreAutoparte(26) = "CARCAZA ESPEJO DEL. DERECHO"
        NombreAutoparte(27) = "CARCAZA ESPEJO DEL. IZQUIERDO"
        NombreAutoparte(28) = "MOLDURA PUERTA DEL. DERECHA"
        NombreAutoparte(29) = "MOLDURA PUERTA DEL. IZQUIERDA"
        NombreAutoparte(30) = "PUERTA DELANTERA DERECHA"
        NombreAutoparte(31) = "PUERTA DELANTERA IZQUIERDA"
        NombreAutoparte(32) = "PARABRISA"
        NombreAutoparte(33) = "TECHO"
        NombreAutoparte(34) = "ZOCALO DERECHO"
        NombreAutoparte(35) = "ZOCALO IZQUIERDO"
        NombreAutoparte(36) = "LATERAL DERECHO"
        NombreAutoparte(37) = "LATERAL IZQUIERDO"
        NombreAutoparte(38) = "MOLDURA PUERTA TRASERA DERECHA"
        NombreAutoparte(39) = "MOLDURA PUERTA TRASERA IZQUIERDA"
        NombreAutoparte(40) = "PUERTA TRASERA DERECHA"
        NombreAutoparte(41) = "PUERTA TRASERA IZQUIERDA"
        NombreAutoparte(42) = "VIDRIO PUERTA TRASERA DERECHA"
        NombreAutoparte(43) = "VIDRIO PUERTA TRASERA IZQUIERDA"
        NombreAutoparte(44) = "LUNETA"
        NombreAutoparte(45) = "TAZA RUEDA TRASERA DERECHA"
        NombreAutoparte(46) = "TAZA RUEDA TRASERA IZQUIERDA"
        NombreAutoparte(47) = "LLANTA TRASERA DERECHA"
        NombreAutoparte(48) = "LLANTA TRASERA IZQUIERDA"
        NombreAutoparte(49) = "NEUMATICO TRASERO DERECHO"
        NombreAutoparte(50) = "NEUMATICO TRASERO IZQUIERDO"
        NombreAutoparte(51) = "GUARDABARRO TRASERO DERECHO"
        NombreAutoparte(52) = "GUARDABARRO TRASERO IZQUEIRDO"
        NombreAutoparte(53) = "MOLDURA GUARDABARRO TRASERO DERECHO"
        NombreAutoparte(54) = "MOLDURA GUARDABARRO TRASERO IZQUIERDO"
        NombreAutoparte(55) = "GUARDA FANGO TRASERO DERECHO"
        NombreAutoparte(56) = "GUARDA FANGO TRASERO IZQUIERDO"
        ' The rear bumper appears both split by side at 57 and 58 and whole at 66, and the rear
        ' gate likewise at 62, 63 and 64. Each position is a distinct item name.
        NombreAutoparte(57) = "PARAGOLPE TRASERO DERECHO"
        NombreAutoparte(58) = "PARAGOLPE TRASERO IZQUIERDO"
        NombreAutoparte(59) = "FARO TRASERO DERECHO"
        NombreAutoparte(60) = "FARO TRASERO IZQUIERDO"
        NombreAutoparte(61) = "TAPA BAUL"
        NombreAutoparte(62) = "PORTON TRASERO DERECHO"
        NombreAutoparte(63) = "PORTON TRASERO IZQUIERDO"
        NombreAutoparte(64) = "PORTON TRASERO"
        NombreAutoparte(65) = "CUBRE PORTON TRASERO"
        NombreAutoparte(66) = "PARAGOLPE TRASERO"
        ' The front door glass pair sits at the end in left-then-right order, the reverse of the
        ' other pairs. So 67 is left and 68 is right, matching CVPDI and CVPDD.
        NombreAutoparte(67) = "VIDRIO PUERTA DELANTERA IZQUIERDA"
        NombreAutoparte(68) = "VIDRIO PUERTA DELANTERA DERECHA"
        NombreAutoparte(69) = "REJILLA SUPERIOR"
        NombreAutoparte(70) = "FRENTE"
        ' If the array is shorter than this index, the assignment throws IndexOutOfRangeException
        ' and Load stops before CARGAR_ITEMS_DEL_PRESUPUESTO restores the quote.
        NombreAutoparte(71) = "PANEL DE COLA"
        ' This runs only after the name table is complete, so anything it triggers that reads
        ' NombreAutoparte() finds every entry. Setting Checked from code also raises CheckedChanged. Any box
        ' ticked here therefore goes through the same colour-and-send handlers as a click by the
        ' user.
        CARGAR_ITEMS_DEL_PRESUPUESTO()
    End Sub

    ''' <summary>
    ''' Every part handler follows this pattern: recolour the box, then send the box and its NombreAutoparte()
    ''' position to the quote. The event fires on both tick and untick, so the handler itself never
    ''' checks the state. The sender is passed on as is. Here 24 is ESPEJO DERECHO.
    ''' </summary>
    Private Sub CED_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CED.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 24)
    End Sub

    ''' <summary>
    ''' 13 is MOLDURA GUARDABARRO DEL. DERECHO, and its left partner CMGDI passes 14.
    ''' </summary>
    Private Sub CMGDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMGDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 13)
    End Sub

    ''' <summary>
    ''' 1 and 2 are REJILLA FARO AUXILIAR DERECHO and IZQUIERDO, sent by CRFAD and CRFAI.
    ''' </summary>
    Private Sub CRFAD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CRFAD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 1)
    End Sub

    Private Sub CRFAI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CRFAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 2)
    End Sub

    ''' <summary>
    ''' 4 is FARO AUXILIAR DERECHO, and CFAI passes its left partner 5.
    ''' </summary>
    Private Sub CFAD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CFAD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 4)
    End Sub

    ''' <summary>
    ''' 6 is PARAGOLPE DELANTERO, a single entry with no side split.
    ''' </summary>
    Private Sub CPAD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPAD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 6)
    End Sub

    ''' <summary>
    ''' 3 is REJILLA INFERIOR, a single centre entry.
    ''' </summary>
    Private Sub CREJI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CREJI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 3)
    End Sub

    Private Sub CFAI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CFAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 5)
    End Sub

    ''' <summary>
    ''' 7 and 8 are OPTICA DERECHA and IZQUIERDA, sent by COD and COI.
    ''' </summary>
    Private Sub COD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 7)
    End Sub

    Private Sub COI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 8)
    End Sub

    ''' <summary>
    ''' 9 is GUARDA FANGO DELANTERO DERECHO, not the GUARDABARRO at 11 that CGDD sends.
    ''' </summary>
    Private Sub CGFDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGFDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 9)
    End Sub

    Private Sub CGFDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGFDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 10)
    End Sub

    Private Sub CMGDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMGDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 14)
    End Sub

    ''' <summary>
    ''' 11 is GUARDABARRO DELANTERO DERECHO, and CGDI sends its left partner 12.
    ''' </summary>
    Private Sub CGDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 11)
    End Sub

    ''' <summary>
    ''' 17 is CAPO.
    ''' </summary>
    Private Sub CCAPO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCAPO.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 17)
    End Sub

    Private Sub CGDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 12)
    End Sub

    ''' <summary>
    ''' 18 is NEUMATICO DEL. DERECHO. The front tyres, wheels and hub caps use 18 through 23 in
    ''' right-left pairs.
    ''' </summary>
    Private Sub CNEDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNEDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 18)
    End Sub

    Private Sub CLLDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLLDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 20)
    End Sub

    Private Sub CTRDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CTRDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 22)
    End Sub

    ''' <summary>
    ''' 15 and 16 are GIRO LATERAL DERECHO and IZQUIERDO.
    ''' </summary>
    Private Sub CGLD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGLD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 15)
    End Sub

    Private Sub CGLI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGLI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 16)
    End Sub

    Private Sub CLLDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLLDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 21)
    End Sub

    Private Sub CTRDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CTRDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 23)
    End Sub

    Private Sub CNEDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNEDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 19)
    End Sub

    ''' <summary>
    ''' 32 is PARABRISA.
    ''' </summary>
    Private Sub CPAR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPAR.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 32)
    End Sub

    Private Sub CEI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CEI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 25)
    End Sub

    ''' <summary>
    ''' 26 is CARCAZA ESPEJO DEL. DERECHO, a separate item from the whole mirror at 24.
    ''' </summary>
    Private Sub CCEDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCEDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 26)
    End Sub

    ''' <summary>
    ''' 28 is MOLDURA PUERTA DEL. DERECHA, while the door itself is 30, sent by CPDD.
    ''' </summary>
    Private Sub CMPDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 28)
    End Sub

    Private Sub CPDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 30)
    End Sub

    ''' <summary>
    ''' 68 is VIDRIO PUERTA DELANTERA DERECHA, taken from the end of the table rather than beside
    ''' the door entries.
    ''' </summary>
    Private Sub CVPDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 68)
    End Sub

    ''' <summary>
    ''' 36 is LATERAL DERECHO, and CLAI sends its left partner 37.
    ''' </summary>
    Private Sub CLAD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLAD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 36)
    End Sub

    ''' <summary>
    ''' 33 is TECHO.
    ''' </summary>
    Private Sub CTECH_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CTECH.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 33)
    End Sub

    Private Sub CLAI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLAI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 37)
    End Sub

    ''' <summary>
    ''' 67 is VIDRIO PUERTA DELANTERA IZQUIERDA, one below the right-side glass.
    ''' </summary>
    Private Sub CVPDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 67)
    End Sub

    ''' <summary>
    ''' 31 is PUERTA DELANTERA IZQUIERDA.
    ''' </summary>
    Private Sub CPDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 31)
    End Sub

    Private Sub CMPDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 29)
    End Sub

    ''' <summary>
    ''' 27 is CARCAZA ESPEJO DEL. IZQUIERDO, the left partner of 26.
    ''' </summary>
    Private Sub CCEDI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCEDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 27)
    End Sub
End Class
