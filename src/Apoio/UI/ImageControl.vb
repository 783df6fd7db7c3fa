Namespace Global.Apoio.UI

    ''' <summary>
    ''' Visualizador de imagem com zoom (ZoomFactor, roda do mouse) e arraste (PanMode, PanButton).
    ''' </summary>
    Public Class ImageControl
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Shows an image that can be zoomed and dragged, on top of the autoscroll of the user
        ''' control. Setting Image, ZoomFactor or StretchImageToFit calls AjustarArea, which sizes
        ''' the scroll area to the scaled image, or empties it when stretching or when no Image is
        ''' set, and then repaints. OnPaint draws Image, or initialimage when Image is Nothing,
        ''' shifted by the current scroll position. The wheel changes ZoomFactor, and dragging with
        ''' PanButton sets Origin, which scrolls the control. mOrigin is read back from
        ''' AutoScrollPosition on every paint that is not stretched.
        ''' </summary>
        Private mImage As Image
        Private mZoomFactor As Double = 1
        Private mOrigin As Point
        Private mStretchImageToFit As Boolean
        ''' <summary>
        ''' Pointer position from the last mouse-down or drag step; each move is measured from it.
        ''' </summary>
        Private mPontoArraste As Point

        Public Property initialimage As Image
        Public Property PanButton As MouseButtons = MouseButtons.Left
        Public Property PanMode As Boolean = True
        Public Property ZoomOnMouseWheel As Boolean = True

        Public Sub New()
            Me.DoubleBuffered = True
        End Sub

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(ByVal value As Image)
                mImage = value
                AjustarArea()
            End Set
        End Property

        Public Property ZoomFactor As Double
            Get
                Return mZoomFactor
            End Get
            Set(ByVal value As Double)
                ' Zero or negative values are ignored, but the area is still adjusted and
                ' repainted.
                If value > 0 Then mZoomFactor = value
                AjustarArea()
            End Set
        End Property

        ''' <summary>Canto da imagem mostrado no canto superior esquerdo do controle.</summary>
        Public Property Origin As Point
            Get
                Return mOrigin
            End Get
            Set(ByVal value As Point)
                mOrigin = value
                ' The setter takes positive offsets, and WinForms clamps them to the scroll range.
                Me.AutoScrollPosition = value
                Me.Invalidate()
            End Set
        End Property

        Public Property ScrollbarsVisible As Boolean
            Get
                Return Me.AutoScroll
            End Get
            Set(ByVal value As Boolean)
                Me.AutoScroll = value
            End Set
        End Property

        Public Property StretchImageToFit As Boolean
            Get
                Return mStretchImageToFit
            End Get
            Set(ByVal value As Boolean)
                mStretchImageToFit = value
                AjustarArea()
            End Set
        End Property

        Private Sub AjustarArea()
            If mImage IsNot Nothing AndAlso Not mStretchImageToFit Then
                ' Example: an 800x600 image at zoom 1.25 gives a 1000x750 scroll area. Only mImage
                ' counts here, so initialimage alone creates no scroll area.
                Me.AutoScrollMinSize = New Size(CInt(mImage.Width * mZoomFactor), CInt(mImage.Height * mZoomFactor))
            Else
                Me.AutoScrollMinSize = Size.Empty
            End If
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim imgDesenho As Image = If(mImage, initialimage)
            If imgDesenho Is Nothing Then Exit Sub
            If mStretchImageToFit Then
                e.Graphics.DrawImage(imgDesenho, Me.ClientRectangle)
            Else
                ' AutoScrollPosition is negative once scrolled. Scrolled 100 pixels right gives X
                ' = -100, so mOrigin.X = 100 and the image is drawn at x = -100.
                mOrigin = New Point(-Me.AutoScrollPosition.X, -Me.AutoScrollPosition.Y)
                e.Graphics.DrawImage(imgDesenho, New Rectangle(-mOrigin.X, -mOrigin.Y, CInt(imgDesenho.Width * mZoomFactor), CInt(imgDesenho.Height * mZoomFactor)))
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If ZoomOnMouseWheel Then
                ' Each notch up multiplies by 1.25 and each notch down by 0.8. Because 1.25 × 0.8
                ' = 1, one notch up then one down returns to the same zoom.
                ZoomFactor = mZoomFactor * If(e.Delta > 0, 1.25, 0.8)
            Else
                MyBase.OnMouseWheel(e)
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            mPontoArraste = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If PanMode AndAlso e.Button = PanButton Then
                ' Dragging 10 pixels to the right lowers Origin.X by 10, so the image follows the
                ' pointer.
                Origin = New Point(mOrigin.X - (e.X - mPontoArraste.X), mOrigin.Y - (e.Y - mPontoArraste.Y))
                ' Moving the anchor makes the next move count only the new distance.
                mPontoArraste = e.Location
            End If
        End Sub

    End Class

End Namespace
