Namespace Global.Apoio.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmResultado
        Inherits System.Windows.Forms.Form

        'Descartar substituições de formulário para limpar a lista de componentes.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Exigido pelo Windows Form Designer
        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.tabResultado = New System.Windows.Forms.TabControl()
            Me.SuspendLayout()
            '
            'tabResultado
            '
            Me.tabResultado.Dock = System.Windows.Forms.DockStyle.Fill
            Me.tabResultado.Name = "tabResultado"
            '
            'frmResultado
            '
            Me.ClientSize = New System.Drawing.Size(784, 561)
            Me.Controls.Add(Me.tabResultado)
            Me.Name = "frmResultado"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Resultado"
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents tabResultado As System.Windows.Forms.TabControl
    End Class

End Namespace
