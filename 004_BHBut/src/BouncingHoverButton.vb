' Extends the WinForms Button with a custom-painted mode that fills the face with a two-color
' linear gradient and picks the gradient, image, text and text color from the current pressed,
' hover and selected state. While the cursor is over the enabled control, that mode also nudges
' the image up and left. The mouse event handlers only flip state flags and call Invalidate, so
' OnPaint does all drawing from those flags plus the live cursor position and mouse-button state.
' Check buttons toggle Selected on each click, while Alternative buttons act like radio buttons:
' selecting one calls the shared UnselectOtherButtons, which clears siblings under the same parent
' with an equal AlternativeGroup. A click can also play a tone through the Windows Beep function.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class BouncingHoverButton

    Inherits Button

    ''' <summary>
    ''' The border flags and colors are read only in the BouncingHover branch of OnPaint; the
    ''' Standard style leaves border drawing to the base Button.
    ''' </summary>
    Private blnDrawBorder As Boolean = False
    Private blnBorderHover As Boolean = False
    Private mBorderNormalColor As Color = Color.FromKnownColor(KnownColor.ControlDark)
    Private mBorderHoverColor As Color = Color.FromKnownColor(KnownColor.Highlight)
    Private mBackColor1 As Color = Color.FromKnownColor(KnownColor.Control)
    Private mBackColor2 As Color = Color.FromKnownColor(KnownColor.ControlDark)
    Private mHoverColor1 As Color = Color.FromKnownColor(KnownColor.Window)
    Private mHoverColor2 As Color = Color.FromKnownColor(KnownColor.Highlight)
    Private mClickColor1 As Color = Color.FromKnownColor(KnownColor.Highlight)
    Private mClickColor2 As Color = Color.FromKnownColor(KnownColor.Window)
    Private mGradientMode As LinearGradientMode = LinearGradientMode.Vertical
    Private mHoverForeColor As Color = Color.FromKnownColor(KnownColor.ControlText)
    Private mSelectedForeColor As Color = Color.FromKnownColor(KnownColor.ControlText)
    ''' <summary>
    ''' Fallback stored when Color.Empty is assigned to any of the six background, hover or click
    ''' gradient colors, so those setters never store Color.Empty.
    ''' </summary>
    Private mDefaultColor As Color = Color.FromKnownColor(KnownColor.Control)
    ''' <summary>
    ''' Set by MouseDown and cleared by MouseUp, but also cleared inside OnPaint right after the
    ''' background is filled, so the pressed gradient shows for the first repaint after the press.
    ''' </summary>
    Private blnClicked As Boolean = False
    ''' <summary>
    ''' True between MouseEnter and MouseLeave; it selects the hover gradient, the hover border and
    ''' the hover text brush in OnPaint.
    ''' </summary>
    Private mMouseHover As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it starts at the enum's first member, Standard, and the custom
    ''' painting stays off until FlatStyle is set to BouncingHover.
    ''' </summary>
    Private mFltStyle As FltStyle
    Private mButtonType As BouncingHoverButtonType = BouncingHoverButtonType.Normal
    Private mSelected As Boolean = False
    ''' <summary>
    ''' Nothing by default; a button whose group is Nothing never clears other buttons in
    ''' UnselectOtherButtons.
    ''' </summary>
    Private mAlternativeGroup As String
    Private mSelectedColor1 As Color = Color.FromKnownColor(KnownColor.Window)
    Private mSelectedColor2 As Color = Color.FromKnownColor(KnownColor.Highlight)
    Private mSelectedHoverColor1 As Color = Color.FromKnownColor(KnownColor.Window)
    Private mSelectedHoverColor2 As Color = Color.FromKnownColor(KnownColor.Highlight)
    ''' <summary>
    ''' Fallback for the four selected-state gradient colors when Color.Empty is assigned to them.
    ''' </summary>
    Private mColorDefault As Color = Color.Blue
    Private blnBeepOn As Boolean = False
    ''' <summary>
    ''' Frequency in hertz and duration in milliseconds, passed unchanged to the Windows Beep
    ''' function on each click while BeepOn is True.
    ''' </summary>
    Private mBeepFreq As Integer = 1000
    Private mBeepDuration As Integer = 100

    ''' <summary>
    ''' Standard hands painting to the base Button; BouncingHover switches on the gradient painting
    ''' in OnPaint.
    ''' </summary>
    Enum FltStyle
        Standard
        BouncingHover
    End Enum

    <Description("Defines whether to view the border or not."), DefaultValue(False)> Public Property DrawBorder() As Boolean
        Get
            Return blnDrawBorder
        End Get
        Set(ByVal Value As Boolean)
            blnDrawBorder = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Determines the display of the control when users move mouse over the control and click."), DefaultValue("Standard")> Public Property FlatStyle() As FltStyle
        Get
            Return mFltStyle
        End Get
        Set(ByVal Value As FltStyle)
            mFltStyle = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines whether to hover the border when mouse is over the control."), DefaultValue(GetType(Boolean), "False")> Public Property BorderHover() As Boolean
        Get
            Return blnBorderHover
        End Get
        Set(ByVal Value As Boolean)
            blnBorderHover = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the BorderNormalColor when DrawBorder = True."), DefaultValue(KnownColor.ControlDark)> Public Property BorderNormalColor() As Color
        Get
            Return mBorderNormalColor
        End Get
        Set(ByVal Value As Color)
            ' Color.Empty resets the border to its system default instead of being stored, so the
            ' Pen built in OnPaint gets a concrete color from this field.
            If Value.Equals(Color.Empty) Then
                Value = Color.FromKnownColor(KnownColor.ControlDark)
            End If
            mBorderNormalColor = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the BorderColor when mouse hovers."), DefaultValue(KnownColor.Highlight)> Public Property BorderHoverColor() As Color
        Get
            Return mBorderHoverColor
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = Color.FromKnownColor(KnownColor.Highlight)
            End If
            mBorderHoverColor = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the startColor in selected LinearGradientMode for BackColor."), DefaultValue(KnownColor.Control)> Public Property BackColor1() As Color
        Get
            Return mBackColor1
        End Get
        Set(ByVal Value As Color)
            ' Color.Empty is replaced with mDefaultColor, the system Control color, the same rule
            ' the other gradient setters below follow.
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mBackColor1 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the endColor in selected LinearGradientMode for BackColor."), DefaultValue(KnownColor.ControlDark)> Public Property BackColor2() As Color
        Get
            Return mBackColor2
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mBackColor2 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the startColor in selected LinearGradientMode when mouse hovers."), DefaultValue(KnownColor.Window)> Public Property HoverColor1() As Color
        Get
            Return mHoverColor1
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mHoverColor1 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the endColor in selected LinearGradientMode when mouse hovers."), DefaultValue(KnownColor.Highlight)> Public Property HoverColor2() As Color
        Get
            Return mHoverColor2
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mHoverColor2 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the startColor in selected LinearGradientMode when mouse is clicked."), DefaultValue(KnownColor.Highlight)> Public Property ClickColor1() As Color
        Get
            Return mClickColor1
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mClickColor1 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the endColor in selected LinearGradientMode when mouse is clicked."), DefaultValue(KnownColor.Window)> Public Property ClickColor2() As Color
        Get
            Return mClickColor2
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mDefaultColor
            End If
            mClickColor2 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the LinearGradientMode."), DefaultValue(GetType(LinearGradientMode), "Vertical")> Public Property GradientMode() As LinearGradientMode
        Get
            Return mGradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            mGradientMode = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the ForeColor for the Font when mouse hovers."), DefaultValue(KnownColor.ControlText)> Public Property HoverForeColor() As Color
        Get
            Return mHoverForeColor
        End Get
        Set(ByVal Value As Color)
            ' Unlike most setters here, this one does not call Invalidate, so the new color
            ' appears only on a repaint triggered by something else, such as the mouse entering.
            ' In Standard style ForeColorChanged also overwrites this value.
            mHoverForeColor = Value
        End Set
    End Property
    <Description("Defines the ForeColor for the Font when button is selected."), DefaultValue(KnownColor.ControlText)> Public Property SelectedForeColor() As Color
        Get
            Return mSelectedForeColor
        End Get
        Set(ByVal Value As Color)
            mSelectedForeColor = Value
        End Set
    End Property
    Enum BouncingHoverButtonType
        Normal
        Check
        Alternative
    End Enum
    <Description("Defines the type of button."), DefaultValue("Normal")> Public Property ButtonType() As BouncingHoverButtonType
        Get
            Return mButtonType
        End Get
        Set(ByVal Value As BouncingHoverButtonType)
            ' The group rule is enforced at type change too: a button that is already selected and
            ' is switched to Alternative clears the other selected buttons in its group at once.
            mButtonType = Value
            ' This clears every other button in the group when this button is
            ' selected.
            If mSelected AndAlso mButtonType = BouncingHoverButtonType.Alternative Then
                UnselectOtherButtons(Me)
            End If
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines whether to select the button or not."), DefaultValue(GetType(Boolean), "False")> Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
            ' For Normal buttons the value is stored, but the setter returns before Invalidate, so
            ' no repaint is requested. OnPaint still reads mSelected, so the selected gradient
            ' appears on the next repaint.
            If mButtonType = BouncingHoverButtonType.Normal Then Exit Property
            ' Only selecting starts the group pass. Setting False never calls
            ' UnselectOtherButtons, which keeps the False assignments made by that pass from
            ' recursing.
            If mSelected AndAlso mButtonType = BouncingHoverButtonType.Alternative Then
                UnselectOtherButtons(Me)
            End If
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the group of like-buttons with unselect behavior when ButtonType=Alternative."), _
      DefaultValue(GetType(String), "Nothing")> Public Property AlternativeGroup() As String
        Get
            Return mAlternativeGroup
        End Get
        Set(ByVal Value As String)
            ' Changing the group neither repaints nor runs the group pass; siblings keep their
            ' states until this button is selected again.
            mAlternativeGroup = Value
        End Set
    End Property
    <Description("Defines the startColor in chosen LinearGradientMode when button is selected."), _
      DefaultValue(GetType(Color), "color.Khaki")> Public Property SelectedColor1() As Color
        Get
            Return mSelectedColor1
        End Get
        Set(ByVal Value As Color)
            ' Selected-state colors fall back to mColorDefault, which is Blue, rather than to a
            ' system color.
            If Value.Equals(Color.Empty) Then
                Value = mColorDefault
            End If
            mSelectedColor1 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the endColor in chosen LinearGradientMode when button is selected."), _
     DefaultValue(GetType(Color), "color.DarkGoldenrod")> Public Property SelectedColor2() As Color
        Get
            Return mSelectedColor2
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mColorDefault
            End If
            mSelectedColor2 = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Defines the startColor in chosen LinearGradientMode when button is selected and mouse hovers."), _
     DefaultValue(GetType(Color), "color.DarkGoldenrod")> Public Property SelectedHoverColor1() As Color
        Get
            Return mSelectedHoverColor1
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mColorDefault
            End If
            mSelectedHoverColor1 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the endColor in chosen LinearGradientMode when button is selected and mouse hovers."), _
      DefaultValue(GetType(Color), "color.Khaki")> Public Property SelectedHoverColor2() As Color
        Get
            Return mSelectedHoverColor2
        End Get
        Set(ByVal Value As Color)
            If Value.Equals(Color.Empty) Then
                Value = mColorDefault
            End If
            mSelectedHoverColor2 = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines whether to switch on beep or not."), DefaultValue(False)> Public Property BeepOn() As Boolean
        Get
            Return blnBeepOn
        End Get
        Set(ByVal Value As Boolean)
            blnBeepOn = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the beep's duration."), DefaultValue(100)> Public Property BeepDuration() As Integer
        Get
            Return mBeepDuration
        End Get
        Set(ByVal Value As Integer)
            ' The value is not range-checked here; it goes unchanged into the Beep call in the
            ' Click handler.
            mBeepDuration = Value
            Me.Invalidate()
        End Set
    End Property
    <Description("Defines the beep's frequency."), DefaultValue(1000)> Public Property BeepFrequency() As Integer
        Get
            Return mBeepFreq
        End Get
        Set(ByVal Value As Integer)
            mBeepFreq = Value
            Me.Invalidate()
        End Set
    End Property
    Private mSelectedImage As Image
    <Description("Defines the image that is shown when the button is selected."), DefaultValue(GetType(Image), "Nothing")> Public Property SelectedImage() As Image
        Get
            Return mSelectedImage
        End Get
        Set(ByVal Value As Image)
            ' In OnPaint this image replaces Image only while Selected is True; when there is no
            ' base Image, it is drawn only in the selected state.
            mSelectedImage = Value
            Me.Invalidate()
        End Set
    End Property
    Private mSelectedText As String
    <Description("Defines the text that is shown when the button is selected."), DefaultValue(GetType(String), "Nothing")> Public Property SelectedText() As String
        Get
            Return mSelectedText
        End Get
        Set(ByVal Value As String)
            ' While Selected is True this string is used for both measuring and drawing; Nothing
            ' means Text is shown in every state.
            mSelectedText = Value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Enter and leave only flip mMouseHover and request a repaint; every drawing decision is made
    ''' in OnPaint.
    ''' </summary>
    Private Sub BouncingHoverButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        mMouseHover = True
        Me.Invalidate()
    End Sub
    Private Sub BouncingHoverButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        mMouseHover = False
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' MouseDown fires for any mouse button, so a right-button press also marks the button pressed
    ''' and paints the click gradient.
    ''' </summary>
    Private Sub BouncingHoverButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        blnClicked = True
        Me.Invalidate()
    End Sub
    Private Sub BouncingHoverButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        blnClicked = False
        Me.Invalidate()
    End Sub
    Private Sub BouncingHoverButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' The tone plays through the Windows Beep function before any selection change, and that
        ' call returns only when the tone ends, so the handler blocks for BeepDuration
        ' milliseconds.
        If BeepOn Then
            DLLImportBeep(BeepFrequency, mBeepDuration)
        End If
        ' Normal buttons stop here, so clicking never changes their Selected state.
        If mButtonType = BouncingHoverButtonType.Normal Then Exit Sub
        ' Clicking can only select an Alternative button; clicking one that is already selected
        ' does nothing. It becomes unselected only through the group pass or through code.
        If mButtonType = BouncingHoverButtonType.Alternative Then
            If mSelected = False Then
                ' Writing the field directly bypasses the Selected setter, so the group pass is
                ' called explicitly on the next line.
                mSelected = True
                UnselectOtherButtons(Me)
            End If
        Else
            ' Check buttons flip on every click: False becomes True, then True becomes False.
            mSelected = Not mSelected
        End If
        Me.Invalidate()
    End Sub
    Private Sub BouncingHoverButton_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ForeColorChanged
        ' In Standard style the hover text color follows ForeColor. Switching to BouncingHover
        ' later therefore starts with hover text matching the normal text, unless HoverForeColor
        ' is set afterwards.
        If FlatStyle = FltStyle.Standard Then HoverForeColor = Me.ForeColor
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Any other style reaches the Else branch and is painted entirely by the base Button.
        If FlatStyle = FltStyle.BouncingHover Then
            Dim mPoint As Point
            ' The cursor position is read live from the screen and converted to client
            ' coordinates, so this hit test does not depend on mMouseHover.
            mPoint = Me.PointToClient(System.Windows.Forms.Control.MousePosition)
            Dim mRectangle As New Rectangle(0, 0, Me.Width, Me.Height)
            Dim mGraphics As Graphics = e.Graphics
            ' True only when the control is enabled and the cursor lies inside the client area.
            ' Rectangle.Contains excludes the right and bottom edges: with Width 80 and Height 30,
            ' the point (79,29) counts but (80,29) does not.
            Dim mIsControl As Boolean = (Me.Enabled AndAlso mRectangle.Contains(mPoint))
            ' Reads the global mouse state at paint time. It is True only when the left button
            ' alone is held; pressing left and right together gives a different flag value and
            ' compares unequal.
            Dim mIsMouseClicked As Boolean = (System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Left)
            Dim mLocation As New Point
            Dim mStartColor As Color
            Dim mEndColor As Color

            'Gradient Colors for Background depends on the case...
            If blnClicked Then
                ' Pressed beats hover, and within the hover and rest states a selected button uses
                ' its selected pair. For example, a selected button under the cursor that is not
                ' pressed gets SelectedHoverColor1 to SelectedHoverColor2.
                mStartColor = mClickColor1
                mEndColor = mClickColor2
            ElseIf mMouseHover Then
                If mSelected Then
                    mStartColor = mSelectedHoverColor1
                    mEndColor = mSelectedHoverColor2
                Else
                    mStartColor = mHoverColor1
                    mEndColor = mHoverColor2
                End If
            Else
                If mSelected Then
                    mStartColor = mSelectedColor1
                    mEndColor = mSelectedColor2
                Else
                    mStartColor = mBackColor1
                    mEndColor = mBackColor2
                End If
            End If

            ' Create the Gradient Brush for the background...
            Dim mBackground As New LinearGradientBrush(mRectangle, mStartColor, mEndColor, mGradientMode)
            ' The brush is built on the same rectangle it fills, so the gradient runs across the
            ' whole face from edge to edge in GradientMode's direction.
            mGraphics.FillRectangle(mBackground, New Rectangle(0, 0, Me.Width, Me.Height))
            mBackground.Dispose()
            ' Clearing the flag here means the pressed gradient lasts for this paint only. The
            ' next Invalidate, even while the button is still held, repaints with hover or normal
            ' colors, and the later blnClicked tests in this method already see False.
            If blnClicked = True Then
                blnClicked = False
            End If

            Dim mBorderColor As Color

            If blnDrawBorder = True Then
                If FlatStyle = FltStyle.BouncingHover Then
                    mBorderColor = mBorderNormalColor
                End If
                ' The hover border color replaces the normal one only when the mouse is over the
                ' button and BorderHover is on at the same time.
                If mMouseHover = True AndAlso blnBorderHover = True Then
                    mBorderColor = mBorderHoverColor
                End If
                Dim mPen As New Pen(mBorderColor)
                ' The rectangle is drawn one pixel short of Width and Height because a one-pixel
                ' pen at those coordinates would fall just outside the client area.
                mGraphics.DrawRectangle(mPen, 0, 0, Me.Width - 1, Me.Height - 1)
                mPen.Dispose()
            End If

            ' SelectedImage replaces Image while the button is selected. With no Image,
            ' SelectedImage is drawn only when selected, and with neither image nothing is drawn.
            Dim mImage As Image

            'Get the SelectedImage for painting when the button is checked..
            If Not Me.Image Is Nothing AndAlso mSelectedImage Is Nothing Then
                mImage = MyBase.Image
            ElseIf Not Me.Image Is Nothing AndAlso Not mSelectedImage Is Nothing Then
                If Not mSelected Then
                    mImage = MyBase.Image
                Else
                    mImage = mSelectedImage
                End If
            ElseIf Me.Image Is Nothing AndAlso Not mSelectedImage Is Nothing Then
                If mSelected Then
                    mImage = mSelectedImage
                End If
            End If
            ' This block runs exactly in the cases where the selection above produced an image.
            If Not Me.Image Is Nothing Or (Me.Image Is Nothing AndAlso Not mSelectedImage Is Nothing AndAlso mSelected) Then
                ' A zero-width image skips positioning and leaves mLocation at (0,0).
                If mImage.Width = 0 Then
                Else
                    ' Images keep a 5-pixel inset from the left, right and top edges and a 3-pixel
                    ' inset from the bottom. Centering divides in floating point and rounds when
                    ' the Point is built: Width 75 with a 16-pixel image gives 37.5 - 8 = 29.5,
                    ' which rounds to 30.
                    Select Case Me.ImageAlign
                        Case ContentAlignment.BottomCenter
                            mLocation = New Point(Me.Width / 2 - mImage.Width / 2, Me.Height - mImage.Height - 3)
                        Case ContentAlignment.BottomLeft
                            mLocation = New Point(5, Me.Height - mImage.Height - 3)
                        Case ContentAlignment.BottomRight
                            mLocation = New Point(Me.Width - mImage.Width - 5, Me.Height - mImage.Height - 3)
                        Case ContentAlignment.MiddleCenter
                            mLocation = New Point(Me.Width / 2 - mImage.Width / 2, Me.Height / 2 - mImage.Height / 2)
                        Case ContentAlignment.MiddleLeft
                            mLocation = New Point(5, Me.Height / 2 - mImage.Height / 2)
                        Case ContentAlignment.MiddleRight
                            mLocation = New Point(Me.Width - mImage.Width - 5, Me.Height / 2 - mImage.Height / 2)
                        Case ContentAlignment.TopCenter
                            mLocation = New Point(Me.Width / 2 - mImage.Width / 2, 5)
                        Case ContentAlignment.TopLeft
                            mLocation = New Point(5, 5)
                        Case ContentAlignment.TopRight
                            mLocation = New Point(Me.Width - mImage.Width - 5, 5)
                    End Select
                End If
                ' Disabled buttons get only the grayed image, drawn at the computed position.
                If Not Me.Enabled Then
                    ControlPaint.DrawImageDisabled(mGraphics, mImage, mLocation.X, mLocation.Y, Color.Transparent)
                Else
                    ' In the enabled branch a grayed copy is drawn first and the normal image is
                    ' painted over it. When the top image is shifted and shrunk, a two-pixel strip
                    ' of the gray copy stays visible along its right and bottom edges.
                    ControlPaint.DrawImageDisabled(mGraphics, mImage, mLocation.X, mLocation.Y, Color.Transparent)
                    ' With the cursor over the enabled control and the left button up, the image
                    ' is drawn 1 pixel left, 2 pixels up and 1 pixel smaller in each dimension.
                    ' For example, a 16×16 image placed at (42,12) is drawn as 15×15 at (41,10).
                    If mIsControl AndAlso Not mIsMouseClicked Then
                        e.Graphics.DrawImage(mImage, mLocation.X - 1, mLocation.Y - 2, mImage.Width - 1, mImage.Height - 1)
                    Else
                        ' Holding the left button over the control puts the image back at its
                        ' unshifted position, so it appears to press down.
                        If mIsControl AndAlso mIsMouseClicked Then
                            mGraphics.DrawImage(mImage, mLocation.X, mLocation.Y)
                        Else
                            If mIsControl AndAlso Not blnClicked Then
                                e.Graphics.DrawImage(mImage, mLocation.X - 1, mLocation.Y - 2, mImage.Width - 1, mImage.Height - 1)
                            Else
                                ' With the cursor outside the control, the image is drawn
                                ' unshifted.
                                If Not mIsControl Then
                                    mGraphics.DrawImage(mImage, mLocation.X, mLocation.Y)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' SelectedText is measured when the button is selected and SelectedText is not
            ' Nothing, otherwise Text. mTextString below follows the same choice, so the layout
            ' matches the drawn string.
            Dim mTextSize As SizeF = mGraphics.MeasureString(CStr(IIf(mSelected AndAlso Not mSelectedText Is Nothing, mSelectedText, Me.Text)), Me.Font)
            Dim mTextLocation As New PointF

            ' Text gets no padding except 2 pixels on BottomLeft. Centering first rounds half the
            ' control size to an Integer, then subtracts half the measured size: Width 75 and a
            ' 40-pixel string give CInt(37.5) = 38, minus 20, so X = 18; Height 30 and text 13.5
            ' high give 15 - 6.75 = 8.25.
            Select Case Me.TextAlign
                Case ContentAlignment.BottomCenter
                    mTextLocation.Y = CType(Me.Height, Single)
                    mTextLocation.Y -= mTextSize.Height
                    mTextLocation.X = CInt(Me.Width / 2)
                    mTextLocation.X -= mTextSize.Width / 2
                Case ContentAlignment.BottomLeft
                    mTextLocation.Y = CType(Me.Height, Single)
                    mTextLocation.Y -= mTextSize.Height
                    mTextLocation.X = 2
                Case ContentAlignment.BottomRight
                    mTextLocation.Y = CType(Me.Height, Single)
                    mTextLocation.Y -= mTextSize.Height
                    mTextLocation.X = CType(Me.Width, Single)
                    mTextLocation.X -= mTextSize.Width
                Case ContentAlignment.MiddleCenter
                    mTextLocation.Y = CInt(Me.Height / 2)
                    mTextLocation.Y -= mTextSize.Height / 2
                    mTextLocation.X = CInt(Me.Width / 2)
                    mTextLocation.X -= mTextSize.Width / 2
                Case ContentAlignment.MiddleLeft
                    mTextLocation.Y = CInt(Me.Height / 2)
                    mTextLocation.Y -= mTextSize.Height / 2
                    mTextLocation.X = 0
                Case ContentAlignment.MiddleRight
                    mTextLocation.Y = CInt(Me.Height / 2)
                    mTextLocation.Y -= mTextSize.Height / 2
                    mTextLocation.X = CType(Me.Width, Single)
                    mTextLocation.X -= mTextSize.Width
                Case ContentAlignment.TopCenter
                    mTextLocation.Y = CType(0, Single)
                    mTextLocation.X = CInt(Me.Width / 2)
                    mTextLocation.X -= mTextSize.Width / 2
                Case ContentAlignment.TopLeft
                    mTextLocation.Y = CType(0, Single)
                    mTextLocation.X = CType(0, Single)
                Case ContentAlignment.TopRight
                    mTextLocation.Y = CType(0, Single)
                    mTextLocation.X = CType(Me.Width, Single)
                    mTextLocation.X -= mTextSize.Width
            End Select

            ' Follows the same rule as the image: SelectedText replaces Text while the button is
            ' selected.
            Dim mTextString As String

            'Get selectedText if exists...
            If Not Me.Text Is Nothing AndAlso mSelectedText Is Nothing Then
                mTextString = Me.Text
            ElseIf Not Me.Text Is Nothing AndAlso Not mSelectedText Is Nothing Then
                If Not mSelected Then
                    mTextString = Me.Text
                Else
                    mTextString = mSelectedText
                End If
            ElseIf Me.Text Is Nothing AndAlso Not mSelectedText Is Nothing Then
                If mSelected Then
                    mTextString = mSelectedText
                End If
            End If

            Dim mTextColor As Color

            ' SelectedForeColor is used while selected and set, ForeColor otherwise; when
            ' SelectedForeColor is Color.Empty, ForeColor is used in both states.
            If Not Me.ForeColor.Equals(Color.Empty) AndAlso Me.SelectedForeColor.Equals(Color.Empty) Then
                mTextColor = Me.ForeColor
            ElseIf Not Me.ForeColor.Equals(Color.Empty) AndAlso Not Me.SelectedForeColor.Equals(Color.Empty) Then
                If Not Selected Then
                    mTextColor = Me.ForeColor
                Else
                    mTextColor = Me.SelectedForeColor
                End If
            ElseIf Me.ForeColor.Equals(Color.Empty) AndAlso Not Me.SelectedForeColor.Equals(Color.Empty) Then
                If Selected Then
                    mTextColor = Me.SelectedForeColor
                End If
            End If
            ' This rectangle is used only for the disabled drawing; the enabled paths draw at the
            ' point mTextLocation.
            Dim mTextRect As New RectangleF(mTextLocation.X, mTextLocation.Y, mTextSize.Width, mTextSize.Height)
            Dim mHoverBrush As New SolidBrush(HoverForeColor)
            Dim mTextBrush As New SolidBrush(mTextColor)
            ' Disabled text is drawn embossed against the system Control color with a typographic
            ' StringFormat, so its placement can differ slightly from the enabled text, which uses
            ' default formatting.
            If Not Me.Enabled Then
                ControlPaint.DrawStringDisabled(mGraphics, mTextString, Me.Font, Color.FromKnownColor(KnownColor.Control), mTextRect, StringFormat.GenericTypographic)
            Else
                ' While hovering, every branch below draws the string exactly once at
                ' mTextLocation. Unlike the image, the text does not shift; only the brush
                ' differs.
                If mMouseHover Then
                    ' HoverForeColor is used only when it is not Color.Empty; otherwise hovered
                    ' text uses the regular text color.
                    If Not HoverForeColor.Equals(Color.Empty) Then
                        If mIsControl AndAlso Not mIsMouseClicked Then
                            e.Graphics.DrawString(mTextString, Me.Font, mHoverBrush, mTextLocation.X, mTextLocation.Y)
                        Else
                            If mIsControl AndAlso mIsMouseClicked Then
                                mGraphics.DrawString(mTextString, Me.Font, mHoverBrush, mTextLocation)
                            Else
                                If mIsControl AndAlso Not blnClicked Then
                                    e.Graphics.DrawString(mTextString, Me.Font, mHoverBrush, mTextLocation.X, mTextLocation.Y)
                                Else
                                    If Not mIsControl Then
                                        mGraphics.DrawString(mTextString, Me.Font, mHoverBrush, mTextLocation)
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If mIsControl AndAlso Not mIsMouseClicked Then
                            e.Graphics.DrawString(mTextString, Me.Font, mTextBrush, mTextLocation.X, mTextLocation.Y)
                        Else
                            If mIsControl AndAlso mIsMouseClicked Then
                                mGraphics.DrawString(mTextString, Me.Font, mTextBrush, mTextLocation)
                            Else
                                If mIsControl AndAlso Not blnClicked Then
                                    e.Graphics.DrawString(mTextString, Me.Font, mTextBrush, mTextLocation.X, mTextLocation.Y)
                                Else
                                    If Not mIsControl Then
                                        mGraphics.DrawString(mTextString, Me.Font, mTextBrush, mTextLocation)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Without hover, the text always uses mTextBrush at mTextLocation.
                    mGraphics.DrawString(mTextString, Me.Font, mTextBrush, mTextLocation)
                End If
            End If
            ' Both brushes are created on every paint, even when only one is used, and both are
            ' disposed here.
            mHoverBrush.Dispose()
            mTextBrush.Dispose()
        Else
            MyBase.OnPaint(e)
        End If
    End Sub
    ''' <summary>
    ''' Walks the controls of mBtn's parent and sets Selected to False on every other button with
    ''' the same type name and an equal AlternativeGroup. Going through the Selected setter repaints
    ''' each cleared Check or Alternative button. Because that setter starts a new pass only when
    ''' the value is True, these False assignments never recurse.
    ''' </summary>
    Public Shared Sub UnselectOtherButtons(ByRef mBtn As BouncingHoverButton)
        'Unselect all other buttons in the same parent and same alternative group...
        Try
            ' With no parent, reading Controls throws; the empty Catch swallows that and any other
            ' exception, so the call then does nothing.
            With mBtn.Parent
                For Each ctrl As Control In .Controls
                    ' TypeName compares runtime class names, so a subclass of this button with a
                    ' different name is skipped even though it could be cast.
                    If TypeName(ctrl) = TypeName(mBtn) Then
                        If Not ctrl Is mBtn Then
                            ' A button whose group is Nothing belongs to no group, so the pass
                            ' clears nothing for it.
                            If Not mBtn.AlternativeGroup Is Nothing Then
                                If CType(ctrl, BouncingHoverButton).AlternativeGroup = mBtn.AlternativeGroup Then
                                    DirectCast(ctrl, BouncingHoverButton).Selected = False
                                End If
                            End If
                        End If
                    End If
                Next
            End With
        Catch mex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Declares the Windows kernel32 Beep export: dwFreq is the tone in hertz and dwDuration is in
    ''' milliseconds. The nonzero-on-success return value is ignored by the Click handler.
    ''' </summary>
    <Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="Beep")> Public Shared Function DLLImportBeep(ByVal dwFreq As Integer, _
    ByVal dwDuration As Integer) As Integer
    End Function
End Class
