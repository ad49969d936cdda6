Namespace CamposNet

    ''' <summary>
    ''' A small window with a captioned progress bar, shown over a form while a long load runs.
    ''' </summary>
    Public Class ProgressForm
        Inherits Form

        Public ReadOnly ProgressControl As New ProgressControl

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterParent
            ShowInTaskbar = False
            ControlBox = False
            ClientSize = New Drawing.Size(320, 56)
            ProgressControl.Dock = DockStyle.Fill
            Controls.Add(ProgressControl)
        End Sub

    End Class

    ''' <summary>
    ''' A progress bar with a caption above it. Maximum and Value are kept within the bar's range,
    ''' so a count of 0 items or one step too many does not throw.
    ''' </summary>
    Public Class ProgressControl
        Inherits UserControl

        Private ReadOnly Etiqueta As New Label With {.Dock = DockStyle.Top, .Height = 20}
        Private ReadOnly Barra As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 24}

        Public Sub New()
            Controls.Add(Barra)
            Controls.Add(Etiqueta)
        End Sub

        Public Property ProgressText As String
            Get
                Return Etiqueta.Text
            End Get
            Set(ByVal value As String)
                Etiqueta.Text = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return Barra.Maximum
            End Get
            Set(ByVal value As Integer)
                Barra.Maximum = Math.Max(value, 0)
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return Barra.Value
            End Get
            Set(ByVal value As Integer)
                Barra.Value = Math.Min(Math.Max(value, 0), Barra.Maximum)
                Barra.Refresh()
            End Set
        End Property

    End Class

End Namespace
