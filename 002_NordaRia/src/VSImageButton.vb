' Owner-drawn button that paints its own background fill, one of three images, its text and an
' optional border in OnPaint, choosing each layer from the hover, pressed and selected state.
' Mouse handlers set the _IsHovering and _MouseDown flags and call Invalidate so that OnPaint
' redraws. No leave event is handled. Instead, a 30 ms System.Timers.Timer started by MouseMove
' polls the cursor and clears the hover state once the cursor falls outside _HoverRectangle, which
' OnPaint resets to the control bounds on every paint. When Selectable is set, a click or the
' Selected property selects the button, can unselect sibling buttons that share GroupKey like a
' radio group, and raises SelectedChanged.
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner)), System.ComponentModel.DefaultEvent("Click"), System.ComponentModel.DefaultProperty("Text")> _
Partial Public Class VSImageButton
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Layers are painted in a fixed order: fill, then image, then text, then border, so each one
    ''' draws over the ones before it. For the image, PressedImage takes priority over HoverImage,
    ''' which takes priority over Image.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(pe)
        ' An image with empty Text puts the control in image-only mode and resizes it to the
        ' image's exact size. Because ResizeRedraw is set in the constructor, a size change made
        ' here queues another paint.
        If Image IsNot Nothing And Text = "" Then
            If Width <> Image.Width Then
                Width = Image.Width
            End If
            If Height <> Image.Height Then
                Height = Image.Height
            End If
        End If

        Dim gr As Drawing.Graphics = pe.Graphics
        Dim blnHover As Boolean
        Dim ptImage As Drawing.Point
        Dim intImageWidth As Integer
        Dim intImageHeight As Integer
        ' Refreshed on every paint so that the timer and MouseMove hit-test against the size as of
        ' the last paint. Before the first paint it is an empty rectangle.
        _HoverRectangle = New Drawing.Rectangle(0, 0, Width, Height)
        Dim szText As Drawing.SizeF
        Dim ptText As Drawing.PointF

        ' _IsHovering: the mouse is over the control. The selected fill wins over the hover
        ' fill, and an Empty HoverColor means no hover fill.
        If _IsHovering Then
            If Selected Then
                Dim rectFill As New Drawing.Rectangle(0, 0, Width, Height)
                Dim brFill As New Drawing.SolidBrush(SelectedColor)
                gr.FillRectangle(brFill, rectFill)
                brFill.Dispose()
            ElseIf Not HoverColor.Equals(Drawing.Color.Empty) Then
                Dim rectFill As New Drawing.Rectangle(0, 0, Width, Height)
                Dim brFill As New Drawing.SolidBrush(HoverColor)
                gr.FillRectangle(brFill, rectFill)
                brFill.Dispose()
            End If
            ' blnHover is True only when the button is hovered and not selected. A selected button
            ' under the cursor keeps the selected fill and its normal image.
            If Not Selected Then
                blnHover = True
            End If
        ElseIf Selected Then
            Dim rectFill As New Drawing.Rectangle(0, 0, Width, Height)
            Dim brFill As New Drawing.SolidBrush(SelectedColor)
            gr.FillRectangle(brFill, rectFill)
            brFill.Dispose()
        End If

        ' The size of the image that would show (HoverImage while hovering, otherwise Image)
        ' decides placement. intImageHeight stays 0 when that image is Nothing, which skips image
        ' drawing entirely.
        If blnHover Then
            If HoverImage IsNot Nothing Then
                intImageWidth = HoverImage.Width
                intImageHeight = HoverImage.Height
            ElseIf Image IsNot Nothing Then
                intImageWidth = Image.Width
                intImageHeight = Image.Height
            End If
        ElseIf Image IsNot Nothing Then
            intImageWidth = Image.Width
            intImageHeight = Image.Height
        End If

        ' Example for MiddleCenter with Width 100, Height 40 and a 16x16 image: X = 50 - 8 = 42
        ' and Y = 20 - 8 = 12. Left and right alignments use a 5-pixel inset, top alignments 5 and
        ' bottom alignments 3. Convert.ToInt32 rounds .5 to the nearest even number, so X = 42.5
        ' becomes 42.
        If intImageHeight <> 0 Then
            If Text <> "" Then
                Select Case ImageAlign
                    Case Drawing.ContentAlignment.BottomCenter
                        ptImage = New Drawing.Point(Convert.ToInt32(Width / 2 - intImageWidth / 2), Height - intImageHeight - 3)
                    Case Drawing.ContentAlignment.BottomLeft
                        ptImage = New Drawing.Point(5, Height - intImageHeight - 3)
                    Case Drawing.ContentAlignment.BottomRight
                        ptImage = New Drawing.Point(Width - intImageWidth - 5, Height - intImageHeight - 3)
                    Case Drawing.ContentAlignment.MiddleCenter
                        ptImage = New Drawing.Point(Convert.ToInt32(Width / 2 - intImageWidth / 2), Convert.ToInt32(Height / 2 - intImageHeight / 2))
                    Case Drawing.ContentAlignment.MiddleLeft
                        ptImage = New Drawing.Point(5, Convert.ToInt32(Height / 2 - intImageHeight / 2))
                    Case Drawing.ContentAlignment.MiddleRight
                        ptImage = New Drawing.Point(Width - intImageWidth - 5, Convert.ToInt32(Height / 2 - intImageHeight / 2))
                    Case Drawing.ContentAlignment.TopCenter
                        ptImage = New Drawing.Point(Convert.ToInt32(Width / 2 - intImageWidth / 2), 5)
                    Case Drawing.ContentAlignment.TopLeft
                        ptImage = New Drawing.Point(5, 5)
                    Case Drawing.ContentAlignment.TopRight
                        ptImage = New Drawing.Point(Width - intImageWidth - 5, 5)
                End Select
            Else
                ' Without text the image is placed at the origin, matching the auto-size above so
                ' that the image covers the whole control.
                ptImage = New Drawing.Point(0, 0)
            End If

            ' Each image is drawn at its own Width and Height, so nothing is scaled. A
            ' PressedImage of a different size keeps the top-left point computed from the normal
            ' or hover image.
            If _MouseDown Then
                If PressedImage IsNot Nothing Then
                    gr.DrawImage(PressedImage, ptImage.X, ptImage.Y, PressedImage.Width, PressedImage.Height)
                ElseIf Image IsNot Nothing Then
                    gr.DrawImage(Image, ptImage.X, ptImage.Y, Image.Width, Image.Height)
                End If
            ElseIf blnHover Then
                If HoverImage IsNot Nothing Then
                    gr.DrawImage(HoverImage, ptImage.X, ptImage.Y, HoverImage.Width, HoverImage.Height)
                ElseIf Image IsNot Nothing Then
                    gr.DrawImage(Image, ptImage.X, ptImage.Y, Image.Width, Image.Height)
                End If
            ElseIf Image IsNot Nothing Then
                gr.DrawImage(Image, ptImage.X, ptImage.Y, Image.Width, Image.Height)
            End If
        End If

        ' The text position comes from the measured string size. Example for MiddleCenter with
        ' Width 100, Height 40 and text measuring 30x13: X = 50 - 15 = 35 and Y = 20 - 6.5 = 13.5.
        ' Left alignments use X = 0, except BottomLeft, which uses 2. Right and bottom alignments
        ' sit flush against the edge.
        szText = gr.MeasureString(Text, Font)
        ptText = New Drawing.PointF
        Select Case TextAlign
            Case Drawing.ContentAlignment.BottomCenter
                ptText.Y = Height
                ptText.Y = ptText.Y - szText.Height
                ptText.X = Convert.ToInt32(Width / 2)
                ptText.X = ptText.X - szText.Width / 2
            Case Drawing.ContentAlignment.BottomLeft
                ptText.Y = Height
                ptText.Y = ptText.Y - szText.Height
                ptText.X = 2
            Case Drawing.ContentAlignment.BottomRight
                ptText.Y = Height
                ptText.Y = ptText.Y - szText.Height
                ptText.X = Width
                ptText.X = ptText.X - szText.Width
            Case Drawing.ContentAlignment.MiddleCenter
                ptText.Y = Convert.ToInt32(Height / 2)
                ptText.Y = ptText.Y - szText.Height / 2
                ptText.X = Convert.ToInt32(Width / 2)
                ptText.X = ptText.X - szText.Width / 2
            Case Drawing.ContentAlignment.MiddleLeft
                ptText.Y = Convert.ToInt32(Height / 2)
                ptText.Y = ptText.Y - szText.Height / 2
                ptText.X = 0
            Case Drawing.ContentAlignment.MiddleRight
                ptText.Y = Convert.ToInt32(Height / 2)
                ptText.Y = ptText.Y - szText.Height / 2
                ptText.X = Width
                ptText.X = ptText.X - szText.Width
            Case Drawing.ContentAlignment.TopCenter
                ptText.Y = 0
                ptText.X = Convert.ToInt32(Width / 2)
                ptText.X = ptText.X - szText.Width / 2
            Case Drawing.ContentAlignment.TopLeft
                ptText.Y = 0
                ptText.X = 0
            Case Drawing.ContentAlignment.TopRight
                ptText.Y = 0
                ptText.X = Width
                ptText.X = ptText.X - szText.Width
        End Select

        ' HoverForeColor applies only while hovering an unselected button; Empty falls back to
        ' ForeColor.
        ' Each brush is released once the text is drawn.
        If _IsHovering AndAlso Not Selected Then
            If Not HoverForeColor.Equals(Drawing.Color.Empty) Then
                Using brText As New Drawing.SolidBrush(HoverForeColor)
                    gr.DrawString(Text, Font, brText, ptText)
                End Using
            Else
                Using brText As New Drawing.SolidBrush(ForeColor)
                    gr.DrawString(Text, Font, brText, ptText)
                End Using
            End If
        Else
            Using brText As New Drawing.SolidBrush(ForeColor)
                gr.DrawString(Text, Font, brText, ptText)
            End Using
        End If

        ' The border is drawn last so it overlays everything else. The rectangle is one pixel
        ' smaller than the control because DrawRectangle's outline reaches one pixel past the
        ' given width and height, and the smaller size keeps the right and bottom edges visible.
        ' An Empty BorderColor suppresses the border even when Border is True.
        If Border Then
            If Not BorderColor.Equals(Drawing.Color.Empty) Then
                Using penBorder As New Drawing.Pen(_BorderColor, BorderWidth)
                    gr.DrawRectangle(penBorder, New Drawing.Rectangle(0, 0, Width - 1, Height - 1))
                End Using
            End If
        End If
    End Sub

    <System.ComponentModel.DefaultValue(GetType(Drawing.ContentAlignment), "ContentAlignment.MiddleCenter")> _
    Public Property TextAlign() As Drawing.ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(value As Drawing.ContentAlignment)
            _TextAlign = value
            Invalidate()
        End Set
    End Property
    Private _TextAlign As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter


    <System.ComponentModel.DefaultValue(GetType(Drawing.ContentAlignment), "ContentAlignment.MiddleLeft")> _
    Public Property ImageAlign() As Drawing.ContentAlignment
        Get
            Return _ImageAlign
        End Get
        Set(value As Drawing.ContentAlignment)
            _ImageAlign = value
            Invalidate()
        End Set
    End Property
    Private _ImageAlign As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleLeft


    <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "Color.Empty")> _
    Public Property BorderColor() As Drawing.Color
        Get
            Return _BorderColor
        End Get
        Set(value As Drawing.Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' The field starts at a non-Empty colour, so a new button draws a border until BorderColor is
    ''' set to Empty or Border is turned off.
    ''' </summary>
    Private _BorderColor As Drawing.Color = Drawing.Color.FromArgb(179, 176, 208)

    <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "Color.Empty")> _
    Public Property HoverColor() As Drawing.Color
        Get
            Return _HoverColor
        End Get
        Set(value As Drawing.Color)
            _HoverColor = value
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Setting HoverColor to Empty turns off the hover fill while leaving hover images and
    ''' HoverForeColor working.
    ''' </summary>
    Private _HoverColor As Drawing.Color = Drawing.Color.LightSkyBlue

    <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "Color.LightGray")> _
    Public Property SelectedColor() As Drawing.Color
        Get
            Return _SelectedColor
        End Get
        Set(value As Drawing.Color)
            ' Empty is replaced with LightGray, so the selected fill never uses Color.Empty.
            If value.Equals(Drawing.Color.Empty) Then
                _SelectedColor = Drawing.Color.LightGray
            Else
                _SelectedColor = value
            End If
            Invalidate()
        End Set
    End Property
    Private _SelectedColor As Drawing.Color = Drawing.Color.LightGray

    Private _TempBackColor As Drawing.Color = Drawing.Color.LightGray
    Private _HoverRectangle As Drawing.Rectangle

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause can attach ButtonHoverTimer_Elapsed. A
    ''' Timers.Timer raises Elapsed on a thread-pool thread, not on the UI thread.
    ''' </summary>
    Private WithEvents HoverTimer As Timers.Timer
    Public Delegate Sub ButtonHoverTimerCallBack()
    Private Sub ButtonHoverTimer_Elapsed(ByVal sender As Object, _
ByVal e As Timers.ElapsedEventArgs) _
Handles HoverTimer.Elapsed
        ButtonHoverTimer()
    End Sub
    ''' <summary>
    ''' Called from the timer thread. It re-enters itself on the UI thread through the synchronous
    ''' Invoke, because PointToClient, Invalidate and the state flags must be used on the control's
    ''' own thread.
    ''' </summary>
    Private Sub ButtonHoverTimer()
        If InvokeRequired = True Then
            Invoke(New ButtonHoverTimerCallBack(AddressOf ButtonHoverTimer))
        Else
            Try
                ' Converts the cursor from screen to client coordinates and tests it as a 1x1
                ' rectangle against the bounds from the last paint.
                Dim _Pos As Drawing.Point = PointToClient(Windows.Forms.Cursor.Position)
                ' Polling stops for a selected button, but the leave check below still runs once
                ' on this tick.
                If Selected Then
                    HoverTimer.Stop()
                End If
                ' Leaving also clears _MouseDown, so a press dragged off the button stops showing
                ' PressedImage even though no MouseUp arrives here.
                If Not _HoverRectangle.IntersectsWith(New Drawing.Rectangle(_Pos, New Drawing.Size(1, 1))) Then
                    HoverTimer.Stop()
                    _IsHovering = False
                    _MouseDown = False
                    Invalidate()
                End If
            Catch ex As Exception
                ' For example a disposed control: the hover ends and polling stops.
                HoverTimer.Stop()
                _IsHovering = False
            End Try
        End If
    End Sub


    Private _IsHovering As Boolean
    ''' <summary>
    ''' e.X and e.Y are already in client coordinates. Selected buttons never start hovering here.
    ''' Invalidate is called only on the transition into hover, so repeated moves do not repaint.
    ''' </summary>
    Private Sub VSImageButton_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim _Pos As New Drawing.Point(e.X, e.Y)
        If Not Selected AndAlso _HoverRectangle.IntersectsWith(New Drawing.Rectangle(_Pos, New Drawing.Size(1, 1))) Then
            If Not _IsHovering Then
                _IsHovering = True
                Invalidate()
            End If
            ' Start is called on every move, including while the timer is already running, which
            ' keeps it enabled for polling.
            HoverTimer.Start()
        End If
    End Sub

    Public Delegate Sub SelectedChangedEventHandler(ByVal sender As VSImageButton)

    Public Event SelectedChanged As SelectedChangedEventHandler

    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True is ignored unless Selectable is set, while setting False is always
            ' accepted. Clearing _IsHovering on deselect makes the next MouseMove start hover
            ' tracking again.
            If Value = True And Not Selectable Then Return
            _Selected = Value
            If Value = False Then
                _IsHovering = False
            End If
            Invalidate()
            ' Only selecting unselects the group (when UnselectOtherButtons) and raises
            ' SelectedChanged; deselecting raises nothing.
            If Value Then
                ' Assigning True again to an already selected button repeats the group unselect
                ' and raises SelectedChanged again.
                If UnselectOtherButtons Then PrivateUnselectOtherButtons()

                RaiseEvent SelectedChanged(Me)
            End If
        End Set
    End Property
    Private _Selected As Boolean

    ''' <summary>
    ''' Siblings are unselected through their Selected setter with False, which raises nothing and
    ''' does not call back into this method, so no recursion occurs.
    ''' </summary>
    Private Sub PrivateUnselectOtherButtons()
        ' A button not yet placed in a container (Parent is Nothing) has no siblings.
        If Parent Is Nothing Then Exit Sub
        For Each ctl As System.Windows.Forms.Control In Parent.Controls
            ' Only direct children of Parent are visited, matched by exact type name, so derived
            ' button types and buttons in other containers keep their selection.
            If TypeName(ctl) = TypeName(Me) AndAlso ctl IsNot Me Then
                ' Buttons with a GroupKey form a group per key, and buttons whose key is Nothing
                ' form one shared group. VB's string = treats Nothing and "" as equal, so a key of
                ' "" also unselects siblings whose key is Nothing.
                If GroupKey IsNot Nothing Then
                    If CType(ctl, VSImageButton).GroupKey = GroupKey Then
                        CType(ctl, VSImageButton).Selected = False
                    End If
                Else
                    If CType(ctl, VSImageButton).GroupKey Is Nothing Then
                        CType(ctl, VSImageButton).Selected = False
                    End If
                End If
            End If
        Next
    End Sub

    <System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
    Public Property UnselectOtherButtons() As Boolean
        Get
            Return _UnselectOtherButtons
        End Get
        Set(ByVal Value As Boolean)
            ' Turning the option on while this button is selected clears the rest of its group at
            ' once.
            _UnselectOtherButtons = Value
            If Selected Then
                If Value = True Then PrivateUnselectOtherButtons()
            End If
        End Set
    End Property
    Private _UnselectOtherButtons As Boolean = True


    <ComponentModel.Browsable(True), _
    ComponentModel.Description("Text that appears in the Button."), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' Repaints on change. Switching between empty and non-empty text also switches OnPaint
            ' between image-only sizing and aligned layout.
            MyBase.Text = Value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Drawing.Image), "Nothing"), _
     ComponentModel.Description("Image that is shown when not mouse over.")> _
    Public Property Image() As Drawing.Image
        Get
            Return _Image
        End Get
        Set(ByVal Value As Drawing.Image)
            _Image = Value
            Invalidate()
        End Set
    End Property
    Private _Image As Drawing.Image

    <System.ComponentModel.DefaultValue(GetType(Drawing.Image), "Nothing"), _
     ComponentModel.Description("Hover image that is shown when the mouse is over the control.")> _
    Public Property HoverImage() As Drawing.Image
        Get
            Return _HoverImage
        End Get
        Set(ByVal Value As Drawing.Image)
            _HoverImage = Value
            Invalidate()
        End Set
    End Property
    Private _HoverImage As Drawing.Image

    <System.ComponentModel.DefaultValue(GetType(Drawing.Image), "Nothing"), _
     ComponentModel.Description("Press image that is shown when the mouse is click the control.")> _
    Public Property PressedImage() As Drawing.Image
        Get
            Return _PressedImage
        End Get
        Set(ByVal Value As Drawing.Image)
            _PressedImage = Value
            Invalidate()
        End Set
    End Property
    Private _PressedImage As Drawing.Image


    <System.ComponentModel.DefaultValue(GetType(String), "Nothing"), _
    ComponentModel.Description("Enter a value to group like-buttons together, this will affect the unselect behavior.")> _
    Public Property GroupKey() As String
        Get
            Return _GroupKey
        End Get
        Set(ByVal Value As String)
            ' Read only by PrivateUnselectOtherButtons when a button is selected, so changing it
            ' does not alter the current selections.
            _GroupKey = Value
        End Set
    End Property
    Private _GroupKey As String

    <System.ComponentModel.DefaultValue(GetType(Boolean), "True"), _
    ComponentModel.Description("Draw the border around the control.")> _
    Public Property Border() As Boolean
        Get
            Return _Border
        End Get
        Set(ByVal Value As Boolean)
            _Border = Value
            Invalidate()
        End Set
    End Property
    Private _Border As Boolean = True

    <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "Color.Empty"), _
    ComponentModel.Description("When mouse hovers, this will be the ForeColor for the Font if set.")> _
    Public Property HoverForeColor As Drawing.Color
        Get
            Return _HoverForeColor
        End Get
        Set(ByVal value As Drawing.Color)
            _HoverForeColor = value
        End Set
    End Property
    Private _HoverForeColor As Drawing.Color = Drawing.Color.Empty

    <System.ComponentModel.DefaultValue(GetType(Boolean), "False"), _
    ComponentModel.Description("Can this button be selected.")> _
    Public Property Selectable() As Boolean
        Get
            Return _Selectable
        End Get
        Set(ByVal value As Boolean)
            ' Gates both the Selected setter and Click, so buttons stay unselectable by default.
            _Selectable = value
        End Set
    End Property
    Private _Selectable As Boolean = False

    <System.ComponentModel.DefaultValue(GetType(Integer), "1"), _
    ComponentModel.Description("Width the border around the control.")> _
    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            _BorderWidth = value
        End Set
    End Property
    Private _BorderWidth As Integer = 1

    ''' <summary>
    ''' A selected button ignores clicks, so clicking does not toggle the selection off. The field
    ''' is set directly, bypassing the Selected setter, and the group unselect is done here.
    ''' </summary>
    Private Sub VSImageButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Selected Then Return
        If Selectable Then _Selected = True
        Invalidate()
        If Selectable And UnselectOtherButtons Then PrivateUnselectOtherButtons()
        ' SelectedChanged is raised on every click of an unselected button, whether or not
        ' Selectable allowed it to become selected.
        RaiseEvent SelectedChanged(Me)
    End Sub

    Private _MouseDown As Boolean = False
    Private Sub VSImageButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Any mouse button sets the pressed state that makes OnPaint prefer PressedImage. MouseUp
        ' or the timer's leave check clears it.
        _MouseDown = True
        Invalidate()
    End Sub

    Private Sub VSImageButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        _MouseDown = False
        Invalidate()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' ResizeRedraw repaints the whole control on resize, which the size-dependent layout in
        ' OnPaint needs.
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserMouse, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' UserPaint together with AllPaintingInWmPaint routes all drawing through OnPaint, and
        ' DoubleBuffer renders it off-screen to avoid flicker.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        UpdateStyles()
        ' The 30 ms interval sets how quickly hover ends after the cursor leaves. The timer stays
        ' idle until the first MouseMove.
        HoverTimer = New Timers.Timer(30)
    End Sub


End Class
