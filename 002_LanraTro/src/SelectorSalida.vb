''' <summary>
''' Asks the user where a document's output should go and stores the answer in SalidaDatos as
''' "PANTALLA", "PAPEL", "EMAIL" or "NINGUNA", chosen by button or by F6, F7, F8 or F12. Every
''' choice sets mbCancelar before Close so the FormClosing handler lets the window close. On load
''' the printer option can be disabled for a monotributo customer when the company is Responsable
''' Inscripto and FAC_MON is "S".
''' </summary>
Public Class SelectorSalida

    Private Sub SelectorSalida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is refused until a choice sets mbCancelar, so the title-bar close cannot dismiss
        ' the window without a destination. Every exit path must set mbCancelar to True before
        ' calling Close.
        If mbCancelar = False Then
            ' A close not started by the user, such as one from the owner or at shutdown, is
            ' allowed but records "NINGUNA" so callers never see a stale destination.
            If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True Else SalidaDatos = "NINGUNA"
        End If
    End Sub

    Private Sub SelectorSalida_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyValue


            Case Keys.F6
                mbCancelar = True
                SalidaDatos = "PANTALLA"
                Me.Close()


            Case Keys.F7
                ' The F7 shortcut obeys the same disabling done in Load, so a blocked printer
                ' cannot be chosen from the keyboard.
                If Not (Me.btnImpresora.Enabled AndAlso Me.btnImpresora.Visible) Then Exit Sub
                mbCancelar = True
                SalidaDatos = "PAPEL"
                Me.Close()


            Case Keys.F8
                mbCancelar = True
                SalidaDatos = "EMAIL"
                Me.Close()

            Case Keys.F12
                mbCancelar = True
                SalidaDatos = "NINGUNA"
                Me.Close()


        End Select

    End Sub

    Private Sub btnPantalla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPantalla.Click
        SalidaDatos = "PANTALLA"
        mbCancelar = True
        Me.Close()
    End Sub

    Private Sub btnImpresora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpresora.Click
        SalidaDatos = "PAPEL"
        mbCancelar = True
        Me.Close()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        SalidaDatos = "EMAIL"
        mbCancelar = True
        Me.Close()
    End Sub

    Private Sub SelectorSalida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on every load so a choice made the last time this form was shown cannot let a
        ' close through unchecked.
        mbCancelar = False
        If PARAMETRO_SISTEMA("FAC_MON") = "S" Then
            ' Reads COND_IVA for the customer named in ComprobantesItem's entity lookup; single
            ' quotes are doubled so a name like O'Brien stays one SQL literal.
            Dim sCondIva As String = DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Cliente' AND ENTIDAD_COMPLETA='" & Replace(ComprobantesItem.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
            If msIvaEmpresa = "Responsable Inscripto" And sCondIva = "Monotributo" Then
                Me.btnImpresora.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        mbCancelar = True
        SalidaDatos = "NINGUNA"
        Me.Close()
    End Sub
End Class
