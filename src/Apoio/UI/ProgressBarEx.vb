Namespace Global.Apoio.UI

    ''' <summary>
    ''' Barra de progresso com borda configurável: Minimum, Maximum, Value e PerformStep como na ProgressBar.
    ''' </summary>
    Public Class ProgressBarEx
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' Wraps a standard ProgressBar that fills the control and passes Minimum, Maximum and
        ''' Value straight through to it, with a step of 1. PerformStep advances the bar and
        ''' repaints it at once. The ISupportInitialize pair holds layout while the designer sets
        ''' properties.
        ''' </summary>
        Private pgbBarra As New System.Windows.Forms.ProgressBar With {.Dock = System.Windows.Forms.DockStyle.Fill, .Step = 1}

        Public Sub New()
            Me.Controls.Add(pgbBarra)
        End Sub

        Public Property Minimum As Integer
            Get
                Return pgbBarra.Minimum
            End Get
            Set(ByVal value As Integer)
                pgbBarra.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return pgbBarra.Maximum
            End Get
            Set(ByVal value As Integer)
                pgbBarra.Maximum = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return pgbBarra.Value
            End Get
            Set(ByVal value As Integer)
                ' ProgressBar rejects values outside Minimum..Maximum with an exception, so set
                ' Maximum before Value.
                pgbBarra.Value = value
            End Set
        End Property

        Public Sub PerformStep()
            pgbBarra.PerformStep()
            ' Repaints at once, so the step shows even while the UI thread is busy in a loop.
            pgbBarra.Refresh()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            ' Holds layout until EndInit, so the designer's settings are laid out in one pass.
            Me.SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Me.ResumeLayout()
        End Sub

    End Class

End Namespace
