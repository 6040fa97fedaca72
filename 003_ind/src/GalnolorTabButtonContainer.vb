''' <summary>
''' Keeps a row of tab buttons in the pnlButtons panel and scrolls that row sideways when it is
''' wider than the container. pnlButtons is sized by hand to the sum of its buttons' widths:
''' buttonAdd puts a new button just after the fixed-type buttons and pushes the others right, and
''' buttonRemove closes the gap and shrinks the panel. configScroll shows btnLeft and btnRight only
''' while the panel overflows. The click handlers move the panel's Left in steps of scb.Value, kept
''' between 0 and the point where the panel's right edge meets btnLeft's left edge. Only controls
''' whose exact type is GalnolorTabButton1 are moved; other controls in the panel stay where they
''' are.
''' </summary>
Public Class GalnolorTabButtonContainer
    Public WithEvents tabControl As GalnolorTabControl
    ''' <summary>
    ''' Holds the scroll step: each btnLeft or btnRight click moves the panel by Value pixels, 200
    ''' unless changed.
    ''' </summary>
    Private scb As New scrollClass
    Private Class scrollClass
        Public Value As Integer = 200
        Public Maximum As Integer
    End Class
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Right limit of the visible button area. Repositioning and right-scrolling stop when the
    ''' panel's right edge reaches btnLeft's left edge.
    ''' </summary>
    Private ReadOnly Property pnlButtonsRigthMax() As Integer
        Get
            Return btnLeft.Left
        End Get
    End Property
    Private Sub GalnolorTabButtonContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Dock cleared, the panel's width is whatever buttonAdd and buttonRemove set,
        ' starting from 0, so it can grow wider than the container and be scrolled.
        pnlButtons.Width = 0
        pnlButtons.Left = 0
        pnlButtons.Dock = DockStyle.None
    End Sub
    Public Sub buttonAdd(ByVal btn2Add As GalnolorTabButton1)
        Try
            ' A button that already has a parent is taken as already placed. This lets
            ' tabSetToPanel call buttonAdd again on every selection without adding a second copy.
            If btn2Add.Parent IsNot Nothing Then
                Exit Sub
            End If
            Me.SuspendLayout()
            Dim mBtnWidth As Integer = btn2Add.Width
            ' The other buttons must move before the new one is parented, or the loop would shift
            ' the new button too.
            Dim tabBefWidth As Integer = moveButtonsToRight(btn2Add)
            btn2Add.Parent = Me.pnlButtons
            btn2Add.Left = tabBefWidth
            btn2Add.Top = 0
            btn2Add.Visible = True
            ' Width grows by exactly the button's width, so the panel stays as wide as the buttons
            ' added to it.
            pnlButtons.Width += mBtnWidth
            configScroll()
        Catch ex As Exception
            Throw ex
        Finally
            Me.ResumeLayout()
        End Try
    End Sub
    Private Sub lookTabPosition()
        For Each ctl As Control In pnlButtons.Controls

            If ctl.GetType Is GetType(GalnolorTabButton1) Then
                Dim btn As GalnolorTabButton1 = CType(ctl, GalnolorTabButton1)
                If btn.tab.tabType = GalnolorTabPage.tabTypeEnum.fixed Then
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shifts every non-fixed button right by the new button's width and returns the x where the
    ''' new button goes. This is the right edge of the last fixed button in Controls order, or 0 if
    ''' there is none. Example: fixed buttons at 0 and 80, each 80 wide, returns 160.
    ''' </summary>
    Private Function moveButtonsToRight(ByVal btn2Add As GalnolorTabButton1) As Integer

        Dim oldWidth As Integer = btn2Add.Width
        Dim oldleft = 0
        For Each ctl As Control In pnlButtons.Controls
            If ctl.GetType Is GetType(GalnolorTabButton1) Then
                Dim btn As GalnolorTabButton1 = CType(ctl, GalnolorTabButton1)
                If btn.tab.tabType <> GalnolorTabPage.tabTypeEnum.fixed Then
                    btn.Left += oldWidth
                Else
                    oldleft = btn.Left + btn.Width
                End If
            End If
        Next
        Return oldleft
    End Function
    Public Sub buttonRemove(ByVal btn2Remove As GalnolorTabButton1)
        Try
            Me.SuspendLayout()
            Dim oldWidth As Integer = btn2Remove.Width
            Dim oldLeft As Integer = btn2Remove.Left
            pnlButtons.Controls.Remove(btn2Remove)
            For Each ctl As Control In pnlButtons.Controls

                If ctl.GetType Is GetType(GalnolorTabButton1) Then
                    Dim btn As GalnolorTabButton1 = CType(ctl, GalnolorTabButton1)
                    ' Only buttons that stood to the right of the removed one slide left by its
                    ' width, which closes the gap it leaves.
                    If btn.Left > oldLeft Then
                        btn.Left -= oldWidth
                    End If
                End If
            Next
            pnlButtons.Width -= oldWidth
            ' After shrinking, the panel may be scrolled so far left that empty space shows before
            ' btnLeft, so it is pulled back right.
            pnlButtonsReposition()
            configScroll()
        Catch ex As Exception
            Throw ex
        Finally
            Me.ResumeLayout()
        End Try


    End Sub
    Private Sub pnlButtonsReposition()
        Dim pnlButtonsRigthFrom As Integer = pnlButtons.Left + pnlButtons.Width
        ' Positive when the panel's right edge falls short of btnLeft. Example: Left -300, Width
        ' 500, btnLeft at 400 gives 200, and Left becomes -100. Left is capped at 0 so the first
        ' button never moves off its start.
        Dim putRigthValue As Integer = pnlButtonsRigthMax - pnlButtonsRigthFrom
        If putRigthValue > 0 Then
            If pnlButtons.Left + putRigthValue > 0 Then
                pnlButtons.Left = 0
            Else
                pnlButtons.Left += putRigthValue
            End If
        End If
    End Sub
    Private Sub tabControl_tabRemovedEvent(ByVal sender As GalnolorTabControl, ByVal tabSelected As GalnolorTabPage) Handles tabControl.tabRemovedEvent
    End Sub
    Private Sub pnlButtons_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlButtons.SizeChanged

        configScroll()

    End Sub
    Private Sub configScroll()
        ' Scroll buttons appear only while the buttons overflow. Otherwise the panel is snapped
        ' back to 0 so no button stays hidden off the left edge.
        If pnlButtons.Width > Me.Width Then
            scb.Maximum = pnlButtons.Width + 42
            btnLeft.Visible = True
            btnRight.Visible = True
        Else
            btnLeft.Visible = False
            btnRight.Visible = False
            pnlButtons.Left = 0
        End If
    End Sub
    Private Sub GalnolorTabButtonContainer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Me.SuspendLayout()
        ' Any change that leaves the widths unequal resets the scroll to 0 before rechecking
        ' overflow; equal widths leave the position as it is.
        If Me.Width > pnlButtons.Width Then
            pnlButtons.Left = 0
            configScroll()
        ElseIf Me.Width < pnlButtons.Width Then
            pnlButtons.Left = 0
            configScroll()
        End If
        Me.ResumeLayout()
    End Sub
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Dim PossiblePosition = pnlButtons.Left - scb.Value
        ' Stops at the right limit instead of overshooting. Example: Left 0, Width 500, btnLeft at
        ' 400: a full step would give -200 with the right edge at 300, so Left is set to 400 - 500
        ' = -100.
        If PossiblePosition + pnlButtons.Width <= btnLeft.Left Then
            PossiblePosition = btnLeft.Left - pnlButtons.Width
            pnlButtons.Left = PossiblePosition
        Else
            pnlButtons.Left -= scb.Value
        End If
    End Sub
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Dim PossiblePosition = pnlButtons.Left + scb.Value
        ' Scrolling back is capped at 0, so the first button never moves past the panel's start.
        If PossiblePosition > 0 Then
            pnlButtons.Left = 0
        Else
            pnlButtons.Left += scb.Value
        End If
    End Sub
End Class
