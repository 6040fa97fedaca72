' A transparent, owner-drawn button that paints a hover gradient and border, an icon at the left,
' a bold title over a smaller subtitle, and a 32-pixel close icon at the right edge. Mouse enter,
' mouse leave and lost focus switch the shared m_Hover flag and repaint, and OnPaint draws the
' background only while that flag is set. Mouse moves over the control track whether the pointer
' is on the close square, repainting that square and setting or removing the tooltip when this
' changes. On a single release, a click on the close square raises ButtonCloseClickEvent; any
' other click raises buttonClickEvent.
Imports System.Drawing
Imports System.Windows.Forms.Design
Imports System.Runtime.InteropServices
Imports System.Diagnostics

Partial Public Class GalnolorButton
    Inherits Control

    Public Property title As String
        Get
            title = m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
            ' Repaints so the new text shows at once; titleSub works the same way.
            Me.Invalidate()
        End Set
    End Property
    Private m_Title As String = "Title"

    Public Property titleSub As String
        Get
            titleSub = m_TitleSub
        End Get
        Set(ByVal Value As String)
            m_TitleSub = Value
            Me.Invalidate()
        End Set
    End Property
    Private m_TitleSub As String = "SubTitle"
    ''' <summary>
    ''' Shown only when ttip has been assigned by the caller, on the move that brings the pointer
    ''' onto the close icon.
    ''' </summary>
    Public RemoveItemToolTip As String = ""


    Public Sub New()

        InitializeComponent()

        Me.SuspendLayout()
        ' WinForms rejects a transparent BackColor unless this style is set first, so these two
        ' lines must stay in this order.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
        ' m_IconSize follows the image: set here and again when Icon is assigned.
        m_icon = My.Resources.Resources.project_menu
        If Not (m_icon Is Nothing) Then
            m_IconSize = m_icon.Size
        End If
        ' Field initializers have already run, so the default colors are in place when ResetColor
        ' copies them into the m_ drawing fields.
        Me.ResetColor()
        Me.Cursor = Cursors.Hand
        Me.ResumeLayout()
    End Sub
    Public Event buttonClickEvent(ByVal sender As Object)

    Public ttip As ToolTip


#Region "Properties"
    ''' <summary>
    ''' Change the image through Icon, because only its setter refreshes m_IconSize and repaints.
    ''' </summary>
    Public m_icon As Bitmap
    Public Property Icon As Bitmap
        Get
            Icon = m_icon
        End Get
        Set(ByVal value As Bitmap)
            m_icon = value
            If Not (m_icon Is Nothing) Then m_IconSize = m_icon.Size
            Me.Invalidate()
        End Set
    End Property

    Private m_Hover As Boolean = False
    Private m_FontBoldOnSelect As Boolean
    Private m_IconSize As Size

    Private m_RenderMode As ToolStripRenderMode = ToolStripRenderMode.ManagerRenderMode
    ''' <summary>
    ''' OnPaint and the text methods read these m_ fields, not the public color properties, so a new
    ''' public color is used only after ResetColor copies it.
    ''' </summary>
    Private m_BackHighColor, m_BackLowColor, m_BorderColor As Color
    Private m_ForeColorLeave As Color = Color.DimGray
    ''' <summary>
    ''' ResetColor in the constructor replaces this value with _ForeColorHover, so text drawn while
    ''' hovered starts out Black.
    ''' </summary>
    Private m_ForeColorHover As Color = Color.DarkGray
    ''' <summary>
    ''' used to store colors
    ''' </summary>
    Friend RenderColors As New IndBaseColors

    ''' <summary>
    ''' Color to be used by the gradient drawing on hover
    ''' </summary>
    Public Property defaultBackHighColor() As Color
        Get
            Return _defaultBackHighColor
        End Get
        Set(ByVal value As Color)
            _defaultBackHighColor = value
        End Set
    End Property
    Private _defaultBackHighColor As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Color to be used by the gradient drawing on hover
    ''' </summary>
    Public Property defaultBackLowColor() As Color
        Get
            Return _defaultBackLowColor
        End Get
        Set(ByVal value As Color)
            _defaultBackLowColor = value
        End Set
    End Property
    Private _defaultBackLowColor As Color = Color.LightSteelBlue
    ''' <summary>
    ''' Color for the border
    ''' </summary>
    Public Property defaultBorderColor() As Color
        Get
            Return _defaultBorderColor
        End Get
        Set(ByVal value As Color)
            _defaultBorderColor = value
        End Set
    End Property
    Private _defaultBorderColor As Color = Color.LightGray


    Public Property ForeColorLeave As Color
        Get
            Return _ForeColorLeave
        End Get
        Set(ByVal value As Color)
            _ForeColorLeave = value
        End Set
    End Property
    Private _ForeColorLeave As Color = Color.DimGray

    Public Property ForeColorHover As Color
        Get
            Return _ForeColorHover
        End Get
        Set(ByVal value As Color)
            _ForeColorHover = value
        End Set
    End Property
    Private _ForeColorHover As Color = Color.Black

    Public Property HoverActivatedToViewBehavior() As Boolean
        Get
            Return m_Hover
        End Get
        Set(ByVal value As Boolean)
            ' This is the same flag that mouse enter, mouse leave and lost focus change, so the
            ' value set here lasts only until the next of those events.
            m_Hover = value
            Me.ResetColor()
            Me.Invalidate()
        End Set
    End Property
 
    <DebuggerStepThrough()> Public Sub ResetColor()
        m_BackHighColor = defaultBackHighColor
        m_BackLowColor = defaultBackLowColor
        m_BorderColor = defaultBorderColor
        m_ForeColorLeave = ForeColorLeave
        m_ForeColorHover = ForeColorHover
    End Sub
#End Region
#Region "Drawing"
    <DebuggerStepThrough()> Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim mRect As New Rectangle
        ' One pixel smaller than the control so the border's right and bottom lines stay visible:
        ' a 200 by 48 control gets a 199 by 47 rectangle whose edges fall on columns 0 and 199 and
        ' rows 0 and 47.
        mRect.Size = New Size(Me.Width - 1, Me.Height - 1)

        If (m_Hover) Then
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' The gradient runs from the top (high color) to the bottom edge (low color);
            ' RenderColors receives the render mode together with each base color.
            Using backBrush As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), RenderColors.ControlButtonBackHighColor(m_RenderMode, m_BackHighColor), RenderColors.ControlButtonBackLowColor(m_RenderMode, m_BackLowColor)),
                  borderPen As New Pen(RenderColors.ControlButtonBorderColor(m_RenderMode, m_BorderColor))
                e.Graphics.FillRectangle(backBrush, mRect)
                e.Graphics.DrawRectangle(borderPen, mRect)
            End Using
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default
        Else
            ' No background is painted when not hovered, so the transparent back color shows
            ' through.
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default
        End If


        drawIcon(e.Graphics)
        Me.DrawTitleText(e.Graphics, m_Title)
        Me.DrawSubTitleText(e.Graphics, m_TitleSub)
        Me.CloseIconDraw(e.Graphics)

    End Sub

    ''' <summary>
    ''' Draws the icon (acquired previously) on the control.
    ''' </summary>
    <DebuggerStepThrough()> Private Function drawIcon(ByVal g As Graphics) As Point
        If m_icon Is Nothing Then Exit Function

        Dim imagePosition As New Point()
        imagePosition.X = 2
        ' Centers the icon vertically: with Height 48 and a 32-pixel icon, 24 - 16 gives Y = 8.
        imagePosition.Y = (Me.Height / 2) - (m_icon.Height / 2)
        g.DrawImage(m_icon, New Rectangle(imagePosition.X, imagePosition.Y, m_IconSize.Width, m_IconSize.Height))

    End Function

#Region "Button Close Icon Drawing"

    <DebuggerStepThrough()>
    Private Sub CloseIconDraw(ByRef eGraphics As Graphics)
        ' CloseButtonVisible is a plain field, so changing it does not repaint by itself.
        If Not Me.CloseButtonVisible Then
            Exit Sub
        End If

        Dim AppearPosition As PointF = Me.CloseIconGetPosition()
        If Me.CloseIconMouseOver Then
            ' The image is scaled to a fixed 32 by 32 square, whatever its own size.
            eGraphics.DrawImage(Me.CloseIcon_hover, New RectangleF(AppearPosition.X, AppearPosition.Y, 32, 32))
        Else
            eGraphics.DrawImage(Me.CloseIcon_gray, New RectangleF(AppearPosition.X, AppearPosition.Y, 32, 32))
        End If

    End Sub

    <DebuggerStepThrough()>
    Private Sub CloseButtonInvalidate()

        Dim myPosition As PointF = Me.CloseIconGetPosition()
        ' Only the close square is invalidated, so swapping the hover image does not redraw the
        ' titles.
        Dim invalidateRegion As Region = New Region(New RectangleF(myPosition.X, myPosition.Y, 32, 32))
        Me.Invalidate(invalidateRegion)
        invalidateRegion.Dispose()
        invalidateRegion = Nothing

    End Sub

    <DebuggerStepThrough()>
    Private Function CloseIconGetPosition() As PointF

        ' The icon sits 2 pixels in from the right edge and is centered vertically: Width 200 and
        ' Height 48 give (166, 8).
        Return New PointF With {.X = Me.Width - 34, .Y = (Me.Height / 2) - (32 / 2)}

    End Function

    Public CloseButtonVisible As Boolean = True
    Private CloseIconMouseOver As Boolean = False
    Private CloseIconMouseOverPrev As Boolean = False

    Private CloseIcon_hover As Image = My.Resources.Resources.removeItem32
    Private CloseIcon_gray As Image = My.Resources.Resources.removeItem_gray_32
    <DebuggerStepThrough()>
    Private Sub ControlButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If Not Me.CloseButtonVisible Then
            Exit Sub
        End If
        ' The close icon's hover state is tracked only while the whole button is hovered.
        If (Me.m_Hover) Then
            Dim PositionClose As PointF = Me.CloseIconGetPosition()

            ' The bounds are inclusive on all four sides.
            Me.CloseIconMouseOver = (e.X >= PositionClose.X And e.X <= PositionClose.X + 32 And
                                    e.Y >= PositionClose.Y And e.Y <= PositionClose.Y + 32)

            ' Work is done only on a change of state, which the Prev flag records, so ordinary
            ' mouse movement causes no repaint or tooltip call.
            If Me.CloseIconMouseOver And Not Me.CloseIconMouseOverPrev Then
                Me.CloseIconMouseOverPrev = True
                Me.CloseButtonInvalidate()
                If Not (ttip Is Nothing) Then ttip.SetToolTip(Me, Me.RemoveItemToolTip)
            ElseIf Not Me.CloseIconMouseOver And Me.CloseIconMouseOverPrev Then
                Me.CloseIconMouseOverPrev = False
                If Not (ttip Is Nothing) Then ttip.RemoveAll()
            Else
                'no changes
            End If

        Else
            ' Cleared so that a later repaint draws the gray icon.
            Me.CloseIconMouseOver = False
        End If
    End Sub

#End Region

#Region "Drawing Titles"
    <DebuggerStepThrough()> Private Sub DrawTitleText(ByVal g As Graphics, ByVal ttext As String)
        ' A font, brush and format are created and disposed on every paint.
        Dim font As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dim format As StringFormat

        Dim Textbrush As New SolidBrush(IIf(m_Hover, m_ForeColorHover, m_ForeColorLeave))
        ' The title band starts 2 pixels right of the icon, or at x 2 with no icon: with Width 200
        ' and a 32-pixel icon it is x 34, width 163, height 26.
        Dim rectf As RectangleF = New RectangleF(CInt(IIf(Me.m_icon Is Nothing, 0, m_IconSize.Width)) + 2 _
                                                 , 0, Me.Width - CInt(IIf(Me.m_icon Is Nothing, 0, m_IconSize.Width)) - 5, titleMaxHeight)


        format = New StringFormat
        ' The text stays on one line, is centered vertically within its band, and is cut with an
        ' ellipsis when too long.
        format.FormatFlags = StringFormatFlags.NoWrap
        format.LineAlignment = StringAlignment.Center
        format.Trimming = StringTrimming.EllipsisCharacter

        g.DrawString(ttext, font, Textbrush, rectf, format)

        format.Dispose()
        Textbrush.Dispose()
        font.Dispose()
        format = Nothing
        Textbrush = Nothing
        font = Nothing
    End Sub
    <DebuggerStepThrough()> Private Sub DrawSubTitleText(ByVal g As Graphics, ByVal ttext As String)
        Dim font As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dim Textbrush As New SolidBrush(IIf(m_Hover, m_ForeColorHover, m_ForeColorLeave))
        Dim format As StringFormat
        ' The subtitle band starts where the title band ends and leaves 4 pixels at the bottom:
        ' Height 48 gives y 26 and height 18.
        Dim rectf As RectangleF = New RectangleF(CInt(IIf(Me.m_icon Is Nothing, 0, m_IconSize.Width)) + 2, titleMaxHeight _
                                                 , Me.Width - CInt(IIf(Me.m_icon Is Nothing, 0, m_IconSize.Width)) - 5, Me.Height - titleMaxHeight - 4)


        format = New StringFormat
        format.FormatFlags = StringFormatFlags.NoWrap
        format.LineAlignment = StringAlignment.Center
        format.Trimming = StringTrimming.EllipsisCharacter

        g.DrawString(ttext, font, Textbrush, rectf, format)

        format.Dispose()
        Textbrush.Dispose()
        font.Dispose()

        format = Nothing
        Textbrush = Nothing
        font = Nothing
    End Sub
    ''' <summary>
    ''' Sets where the title band ends and the subtitle band begins.
    ''' </summary>
    Dim titleMaxHeight As Integer = 26
#End Region

    <DebuggerStepThrough()> Private Sub ControlButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Lost focus turns off hover only if it was on, which avoids a needless repaint.
        If (m_Hover) Then
            Me.CloseIconMouseOver = False
            m_Hover = False
            Me.Invalidate()
        End If
    End Sub

    <DebuggerStepThrough()> Private Sub Me_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        m_Hover = True
        Me.Invalidate()
    End Sub
    <DebuggerStepThrough()> Private Sub Me_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        m_Hover = False
        Me.CloseIconMouseOver = False
        Me.Invalidate()
    End Sub

#End Region

#Region "MouseUp"
    Public Event ButtonCloseClickEvent(ByVal sender As Object)
    Private Sub UCTabControl_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        ' In WinForms the second release of a double click arrives after MouseDoubleClick, so this
        ' flag lets OnMouseUp skip that release. The first release has already been handled as a
        ' single click.
        mouseClickTwice = True
    End Sub
    Private mouseClickTwice As Boolean = False
    <DebuggerStepThrough()> Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Either check skips the release, and the flag is reset so the next single click is
        ' handled normally.
        If e.Clicks > 1 Or mouseClickTwice Then
            mouseClickTwice = False
            Exit Sub
        End If
        Dim typeClicked As actionClickedEnum = Me.controlCloseActionClick(New Point(e.X, e.Y))

        ' A click on the close square has already raised ButtonCloseClickEvent, so
        ' buttonClickEvent fires only for clicks elsewhere or when the close button is hidden.
        If typeClicked = actionClickedEnum.none Then
            RaiseEvent buttonClickEvent(Me)
        End If
    End Sub

    Public Enum actionClickedEnum As Byte
        none = 0
        click = 1
        close = 2
    End Enum

    ''' <summary>
    ''' Returns only none or close.
    ''' </summary>
    <DebuggerStepThrough()> Private Function controlCloseActionClick(ByVal pointclicked As Point) As actionClickedEnum

        Dim closeRectangle As New Rectangle
        closeRectangle.Width = 32
        closeRectangle.Height = 32
        ' Offsetting from (0,0) places the square where CloseIconDraw draws the icon. For Width 200,
        ' Height 48 it covers x 166 to 197 and y 8 to 39, because Contains excludes the right and
        ' bottom edges.
        closeRectangle.Offset(Me.Width - closeRectangle.Width - 2, CInt(Me.CloseIconGetPosition().Y))

        ' The close event is raised before this returns, so its handlers finish before OnMouseUp
        ' makes its decision.
        If Me.CloseButtonVisible AndAlso closeRectangle.Contains(pointclicked) Then
            RaiseEvent ButtonCloseClickEvent(Me)
            Return actionClickedEnum.close
        Else
            Return actionClickedEnum.none
        End If

    End Function
#End Region

End Class
