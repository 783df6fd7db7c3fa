Partial Public Class classNotificacaoOuvidoria
   Inherits System.Windows.Forms.Form

   Private WithEvents irtCaixaTexto As System.Windows.Forms.TextBox

   '
   'Este campo salva os componentes usados no formulário.
   '
   Private irtComponentes As System.ComponentModel.IContainer

   <System.Diagnostics.DebuggerNonUserCode()>
   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         If disposing Then
            If Not (irtComponentes Is Nothing) Then
               irtComponentes.Dispose()
            End If
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

   Public Sub InicializaComponentes()
      '
      'Necessário para o suporte à API do Windows Forms Designer
      '
      ' OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
      ' Não o modifique usando o editor de códigos.
      irtComponentes = New System.ComponentModel.Container()
      Me.irtCaixaTexto = New System.Windows.Forms.TextBox()

      '
      'irtCaixaTexto
      '
      With irtCaixaTexto
         .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)
         .Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
         .Location = New System.Drawing.Point(0, 0)
         .Name = "txtObservacao"
         .Size = New System.Drawing.Size(10, 10)
         .TabIndex = 0
         .Text = ""
         .Multiline = True
         .BackColor = System.Drawing.SystemColors.Control
         .TextAlign = System.Windows.Forms.HorizontalAlignment.Left
         .ScrollBars = System.Windows.Forms.ScrollBars.Vertical
         .WordWrap = True
         .ReadOnly = True
         .Dock = System.Windows.Forms.DockStyle.Fill
         .TabStop = False
      End With
      '
      'frmNotificacaoOuvidoria
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(500, 100)
      Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "frmNotificacaoOuvidoria"
      Me.ShowInTaskbar = False
      Me.ShowIcon = True
      Me.Location = New System.Drawing.Point(
         iFormularioOrigem.Location.X + 10,
         iFormularioOrigem.Location.Y + (iFormularioOrigem.Size.Height - Me.Size.Height)
      )
      Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
      Me.Text = "ALERTA - Notificação Ouvidoria"
      '
      'Adicionando os controles ao formulário.
      '
      Me.Controls.Add(irtCaixaTexto)

      Me.TopMost = True

      ' TEM QUE SER DEPOIS DE ADICIONAR OS CONTROLES NO FORM
      Me.ForeColor = System.Drawing.Color.Red

      AddHandler Load, AddressOf EventoFormulario_Carregando
      AddHandler FormClosed, AddressOf EventoFormulario_Fechado
   End Sub

End Class
