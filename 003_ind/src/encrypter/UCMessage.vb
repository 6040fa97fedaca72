Imports System.Timers

Namespace encrypter
Public Class UCMessage
    Private WithEvents aTimer As New System.Timers.Timer
    Public messages As Integer = 0
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub UCMessage_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    ''' <summary>
    ''' This runs on a thread-pool thread because no SynchronizingObject is set. Disabling the timer
    ''' hides the message once instead of repeatedly.
    ''' </summary>
    Private Sub aTimer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles aTimer.Elapsed
        aTimer.Enabled = False

        ' Despite the name Invoke, the call to Control.Invoke 
        ' does not go to the controls method; Control.Invoke marshals the call on the ui thread, 
        ' and invokes whatever method is passed.

        changeVisibility()

    End Sub

    Private Sub changeVisibility()

        If (Me.InvokeRequired) Then

            Me.Invoke(New MethodInvoker(AddressOf changeVisibility))
        ElseIf Not aTimer.Enabled Then
            ' A message set meanwhile restarted the timer: it hides the control later.
            Me.Visible = False
        End If

    End Sub
    Public Sub setMessage(ByVal message As String)
        messages = messages + 1
        lblMessage.Text = message


        ' Only the first message shows the control and starts a 2-second countdown.
        If (Not Me.Visible And Not aTimer.Enabled) Then
            Me.Visible = True

            Me.BringToFront()
            aTimer.Interval = 2000
            aTimer.Start()
        Else
            ' Setting Interval on a running timer restarts its count, so each later message stays
            ' about 3 seconds; a stopped timer (the control already shown) is started again.
            aTimer.Interval = 3000
            aTimer.Start()
          
        End If


    End Sub


End Class
End Namespace
