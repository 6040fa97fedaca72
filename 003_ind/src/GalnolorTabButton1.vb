' Owner-drawn tab header that paints its background and border according to selected and hover
' state, then a close icon at the right edge and the tab text. Colours flow from the default and
' Selected sets through ResetColor into the m_ working fields, and OnPaint passes each one through
' RenderColors with m_RenderMode before drawing. Mouse handlers track hover and close-icon hover
' and repaint either the whole control or only the icon square. On mouse release, a hit on the
' close square raises ButtonCloseClickEvent; any other release marks the tab selected and raises
' buttonClickEvent with the tab field. The second release of a double-click is ignored.
Imports System.Drawing.Drawing2D

''' <summary>
''' Button class.
''' </summary>
Partial Public Class GalnolorTabButton1
    Inherits Control


#Region "Events"
    ''' <summary>
    ''' Raised from OnMouseUp when a release lands outside the close square and is not the second
    ''' release of a double-click; it carries whatever the tab field holds at that moment.
    ''' </summary>
    Public Event buttonClickEvent(ByVal tab As GalnolorTabPage)
#End Region

#Region "Fields"
    Public WithEvents tab As GalnolorTabPage
#End Region

#Region "Variables"
	''' <summary>
	''' Working colours read by OnPaint; only ResetColor writes them, copying either the Selected
	''' set or the default set according to m_isSelected.
	''' </summary>
	Private m_BackHighColor As Color
	Private m_BackLowColor As Color
	Private m_BorderColor As Color
	''' <summary>
	''' Used for text that is neither selected nor hovered; DrawText uses m_ForeColorSelected for
	''' both the selected and the hover state.
	''' </summary>
	Private m_ForeColorDisabled As Color
	Private m_ForeColorSelected As Color


	Private m_isSelected As Boolean
	Private m_Hover As Boolean
	''' <summary>
	''' Its Width sets the text's left margin and its Height narrows the text box in DrawText.
	''' </summary>
	Private m_IconSize As Size
	Private m_RenderMode As ToolStripRenderMode
	Public m_icon As Bitmap

	Private m_CloseButtonVisible As Boolean
	''' <summary>
	''' Sizes the hover hit test and its repaint region, while CloseIconDraw and
	''' controlCloseActionClick use the literal 16.
	''' </summary>
	Private m_CloseButtonSize As Size




#End Region

	''' <summary>
	''' Same start as GalnolorButton: colours, close images (16x16) and the renderer must be set
	''' before the first paint.
	''' </summary>
	Public Sub New()

		InitializeComponent()

		Me.SuspendLayout()
		' This style must be on before BackColor is set to Transparent, because WinForms rejects a
		' transparent BackColor otherwise.
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
		Me.BackColor = Color.Transparent
		RenderColors = New IndBaseColors
		m_RenderMode = ToolStripRenderMode.ManagerRenderMode
		_btnClose_image_hover = My.Resources.Resources.removeItem32
		_btnClose_image_Deactivated = My.Resources.Resources.removeItem_gray_32
		m_CloseButtonSize = New Size(16, 16)
		m_CloseButtonVisible = True
		' Colores de GalnolorTabControl: IndianRed la pestaña seleccionada, Gainsboro las demás
		defaultBackHighColor = Color.WhiteSmoke
		defaultBackLowColor = Color.Gainsboro
		defaultBorderColor = Color.LightGray
		SelectedBackHighColor = Color.WhiteSmoke
		SelectedBackLowColor = Color.IndianRed
		SelectedBorderColor = Color.IndianRed
		m_ForeColorSelected = Color.Black
		m_ForeColorDisabled = Color.DimGray
		' Runs only after both colour sets are assigned; called earlier it would copy empty
		' colours into the working fields.
		ResetColor()
		Me.Cursor = Cursors.Hand
		Me.ResumeLayout()
	End Sub

	''' <summary>
	''' Both images are drawn scaled into a 16x16 box: the hover one while MouseOverCloseButton is
	''' set, otherwise the deactivated one.
	''' </summary>
	Private _btnClose_image_hover As Bitmap
	Private _btnClose_image_Deactivated As Bitmap
	Property btnClose_image_hover As Bitmap
		Get
			Return _btnClose_image_hover
		End Get
		Set(value As Bitmap)
			_btnClose_image_hover = value
		End Set
	End Property

	Property btnClose_image_Deactivated As Bitmap
		Get
			Return _btnClose_image_Deactivated
		End Get
		Set(value As Bitmap)
			_btnClose_image_Deactivated = value
		End Set
	End Property


#Region "Properties"


	''' <summary>
	''' baseRenderer for Colour rendering
	''' </summary>
	''' <remarks></remarks>
	Friend RenderColors As IndBaseColors

	''' <summary>
	''' Change colors when tab is selected.
	''' </summary>
	''' <remarks></remarks>
	Public defaultBackHighColor, _
		defaultBackLowColor, _
		defaultBorderColor As Color

	''' <summary>
	''' Backing fields for the Selected properties; like the default fields, changing them has no
	''' visible effect until ResetColor or the IsSelected setter runs.
	''' </summary>
	Private _SelectedBackHighColor,
		   _SelectedBackLowColor,
		   _SelectedBorderColor As Color

	Public Property SelectedBackHighColor() As Color
		Get
			Return _SelectedBackHighColor
		End Get
		Set(ByVal Value As Color)
			_SelectedBackHighColor = Value
		End Set
	End Property

	Public Property SelectedBackLowColor() As Color
		Get
			Return _SelectedBackLowColor
		End Get
		Set(ByVal Value As Color)
			_SelectedBackLowColor = Value
		End Set
	End Property

	Public Property SelectedBorderColor() As Color
		Get
			Return _SelectedBorderColor
		End Get
		Set(ByVal Value As Color)
			_SelectedBorderColor = Value
		End Set
	End Property

	''' <summary>
	''' Change tab colors (when the tab have been deselected)
	''' </summary>
	''' <remarks></remarks>
    Public Property IsSelected() As Boolean
        Get
            Return m_isSelected
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the colour properties, this setter refreshes the working colours and requests
            ' a full repaint at once.
            m_isSelected = Value
            ResetColor()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Does not repaint by itself, so a caller that changes colours and then calls this still needs
    ''' Invalidate.
    ''' </summary>
    Public Sub ResetColor()
        If m_isSelected Then
            m_BackHighColor = SelectedBackHighColor
            m_BackLowColor = SelectedBackLowColor
            m_BorderColor = SelectedBorderColor
        Else
            m_BackHighColor = defaultBackHighColor
            m_BackLowColor = defaultBackLowColor
            m_BorderColor = defaultBorderColor
        End If
    End Sub

#End Region

#Region "Close Buttons"
    Dim MouseOverCloseButton As Boolean

#End Region

#Region "Button Drawing"
    <DebuggerStepThrough()> _
    Protected Overrides Sub OnPaint(e As PaintEventArgs)


#Region "Rectangles"
        Dim buttonRect As New Rectangle
        ' One pixel smaller than the control because DrawRectangle draws the right and bottom
        ' edges at X+Width and Y+Height; with a 120x24 control the border lands on columns 0 and
        ' 119 and rows 0 and 23, inside the client area.
        buttonRect.Size = New Size(Width - 1, Height - 1)

#End Region

        ' Three exclusive states, checked with selected first: selected gets a gradient and a
        ' bottom line, hover gets a gradient and a full border, and otherwise only the border is
        ' drawn over the transparent background.
        If m_isSelected = True Then


            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            Using backBrush As New LinearGradientBrush(New Point(0, 0), _
                                                             New Point(0, Height), _
                                                             RenderColors.ControlButtonBackHighColor(m_RenderMode, m_BackHighColor), _
                                                             RenderColors.ControlButtonBackLowColor(m_RenderMode, m_BackLowColor))
                e.Graphics.FillRectangle(backBrush, buttonRect)
            End Using

            ' The bottom line uses m_BackLowColor rather than m_BorderColor, and it is the only
            ' outline drawn in the selected state.
            Using myPen2 As New Pen(RenderColors.ControlButtonBorderColor(m_RenderMode, m_BackLowColor))
                e.Graphics.DrawLine(myPen2, 0, Height - 1, Width, Height - 1)
            End Using

            ' Smoothing is reset after each branch, so the close icon and text drawn next on the
            ' same Graphics use the default mode.
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default

        ElseIf m_Hover Then
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            Using backBrush As New LinearGradientBrush(New Point(0, 0), _
                                                             New Point(0, Height), _
                                                             RenderColors.ControlButtonBackHighColor(m_RenderMode, m_BackHighColor), _
                                                             RenderColors.ControlButtonBackLowColor(m_RenderMode, m_BackLowColor)), _
                  borderPen As New Pen(RenderColors.ControlButtonBorderColor(m_RenderMode, m_BorderColor))
                e.Graphics.FillRectangle(backBrush, buttonRect)
                e.Graphics.DrawRectangle(borderPen, buttonRect)
            End Using
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default

        Else
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using borderPen As New Pen(RenderColors.ControlButtonBorderColor(m_RenderMode, m_BorderColor))
                e.Graphics.DrawRectangle(borderPen, buttonRect)
            End Using
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default
        End If

        CloseIconDraw(e.Graphics)

        DrawText(e.Graphics)

    End Sub

    <DebuggerStepThrough()> _
    Private Sub CloseIconDraw(ByRef eGraphics As Graphics)
        Dim rect As PointF = getCloseIconPosition()
        If MouseOverCloseButton Then
            eGraphics.DrawImage(btnClose_image_hover, New System.Drawing.RectangleF(rect.X, rect.Y, 16, 16))
        Else
            eGraphics.DrawImage(btnClose_image_Deactivated, New System.Drawing.RectangleF(rect.X, rect.Y, 16, 16))
        End If
    End Sub

    <DebuggerStepThrough()> _
    Private Sub DrawText(ByVal g As Graphics)
        ' Font, brush and format are created on every paint and disposed at the end; the selected
        ' tab's text is bold.
        Dim usedFont As New Font(Me.Font, IIf(m_isSelected, FontStyle.Bold, FontStyle.Regular))
        Dim usedForeColor As Brush = New SolidBrush(IIf(m_isSelected Or m_Hover, m_ForeColorSelected, m_ForeColorDisabled))
        ' The box starts after the icon width plus 2 and stops short of the close button; with
        ' Width 120, a zero icon size and a 16-wide button, it is 120 - 0 - 5 - 16 = 99 pixels
        ' wide, starting at X 2.
        Dim rect As New RectangleF(m_IconSize.Width + 2, 1, _
                                   Width - m_IconSize.Height - 5 - m_CloseButtonSize.Width, _
                                   DisplayRectangle.Height)

        Dim mystringFormat As New StringFormat
        ' Keeps the text to one vertically centred line; text longer than the box is cut with an
        ' ellipsis instead of running under the close icon.
        mystringFormat.FormatFlags = StringFormatFlags.NoWrap
        mystringFormat.LineAlignment = StringAlignment.Center
        mystringFormat.Trimming = StringTrimming.EllipsisCharacter

        g.DrawString(Text, usedFont, usedForeColor, rect, mystringFormat)


        mystringFormat.Dispose()
        usedForeColor.Dispose()
        usedFont.Dispose()

        mystringFormat = Nothing
        usedForeColor = Nothing
        usedFont = Nothing
    End Sub

#End Region

#Region "Events"
    <DebuggerStepThrough()> _
    Private Sub ControlButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        m_Hover = False
        MouseOverCloseButton = False
        ' Repaints only the close icon square, so the icon returns to its deactivated image.
        invalidateCloseButton()

    End Sub

    <DebuggerStepThrough()> _
    Private Sub MdiTab_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
  
            m_Hover = True
            ' A full repaint is needed because hover changes the background and text colour, not
            ' only the icon.
            Invalidate()

    End Sub


    <DebuggerStepThrough()> _
    Private Sub MdiTab_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        m_Hover = False
        MouseOverCloseButton = False

        Invalidate()
    End Sub


    <DebuggerStepThrough()> _
    Private Sub invalidateCloseButton()
        'When mouse goes out of the control i need to ensure that the close icon will be repainted in 'mouseover false state
        Dim rect As PointF = getCloseIconPosition()
        ' The region is the close icon square; it is disposed right after the repaint is queued.
        Dim invalidateRegion As New Region(New System.Drawing.RectangleF(rect.X, rect.Y, m_CloseButtonSize.Width, m_CloseButtonSize.Height))
        Invalidate(invalidateRegion)
        invalidateRegion.Dispose()
        invalidateRegion = Nothing

    End Sub

    <DebuggerStepThrough()> _
    Private Sub ControlButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Static keeps the last hit state between calls on this instance, so the icon area is
        ' repainted only when the pointer crosses the square's edge, not on every move.
        Static MouseOverCloseStatus As Boolean
        If m_CloseButtonVisible And m_Hover Then
            Dim rect As PointF = getCloseIconPosition()
            MouseOverCloseButton = e.X >= rect.X And e.X <= rect.X + m_CloseButtonSize.Width - 1 _
                                   And e.Y >= rect.Y And e.Y <= rect.Y + m_CloseButtonSize.Height - 1

            If MouseOverCloseStatus <> MouseOverCloseButton Then
                MouseOverCloseStatus = MouseOverCloseButton
                invalidateCloseButton()
            End If

        End If
    End Sub

    Private Function getCloseIconPosition() As PointF
        Dim rect As New PointF
        rect.X = Width - m_CloseButtonSize.Width - 2
        ' Height / 2 is floating division, so an odd Height gives a half-pixel top: with Height
        ' 25, Y is 4.5, and the hover test in MouseMove accepts only rows 5 to 19.
        rect.Y = Height / 2 - m_CloseButtonSize.Height / 2
        Return rect
    End Function

#End Region

#Region "Close Buttons Click"

    Public Event ButtonCloseClickEvent()

    Private mouseClickTwice As Boolean
    Private Sub UCTabControl_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
        ' Marks a double-click so that the MouseUp following it is ignored; OnMouseUp clears the
        ' flag.
        mouseClickTwice = True
    End Sub

    <DebuggerStepThrough()> _
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)

        ' Either signal identifies the second release of a double-click, which neither selects nor
        ' closes; the flag is cleared so that the next single click acts normally.
        If e.Clicks > 1 Or mouseClickTwice = True Then
            mouseClickTwice = False
            Exit Sub
        End If

        ' A release inside the close square raises ButtonCloseClickEvent from within the hit test;
        ' any other release selects this tab.
        Dim result As actionClickedEnum = controlCloseActionClick(New Point(e.X, e.Y))

        If result = actionClickedEnum.none Then
            m_isSelected = True
            ResetColor()
            RaiseEvent buttonClickEvent(Me.tab)
        End If


    End Sub
    Enum actionClickedEnum As Byte
        none
        click
        close
    End Enum

    ''' <summary>
    ''' The hit area is the 16x16 square where the close icon is drawn (getCloseIconPosition).
    ''' Rectangle.Contains excludes the right and bottom edges, so with Width 120 and Height 24 it
    ''' accepts X 102 to 117 and Y 4 to 19.
    ''' </summary>
    Private Function controlCloseActionClick(ByVal pointclicked As Point) As actionClickedEnum
        Dim rect As New Rectangle
        rect.Width = 16
        rect.Height = 16
        ' CInt rounds a half-pixel Y to even, so Height 25 gives a top of 4 here, while the hover
        ' test starts at 4.5.
        rect.Offset(Width - rect.Width - 2, CInt(getCloseIconPosition().Y))

        If rect.Contains(pointclicked) Then
            ' Raised before returning, so its handlers run while OnMouseUp is still waiting for
            ' the result.
            RaiseEvent ButtonCloseClickEvent()
            Return actionClickedEnum.close
        End If
        Return actionClickedEnum.none

    End Function
#End Region

End Class
