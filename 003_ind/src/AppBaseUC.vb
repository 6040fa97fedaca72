Imports ind.encrypter
Imports ind.cte

''' <summary>
''' Base panel. Subclasses override MainForm_Closing to react when the hosting frmMain closes.
''' </summary>
Public Class AppBaseUC
    Private WithEvents mainForm_var As frmMain
    '==========================================================================================================
    'Lang
    '==========================================================================================================

    Public WithEvents myAppEvents As New AppEventsClass

    '==========================================================================================================
    'Functions
    '==========================================================================================================
    Friend Overridable Sub MainForm_Closing() Handles mainForm_var.FormClosing
    End Sub
    ''' <summary>
    ''' The closing hook is wired only when the parent form is a frmMain. It is looked up again
    ''' when the handle is created, since a panel inside a container gets its form only when the
    ''' container is added; a panel moved to another form drops the earlier hook.
    ''' </summary>
    Private Sub AppBaseUC_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged, Me.HandleCreated
        mainForm_var = Nothing
        If Not Me.ParentForm Is Nothing Then
            If TypeOf Me.ParentForm Is frmMain Then
                mainForm_var = DirectCast(Me.ParentForm, frmMain)
            End If
        End If
    End Sub
    Public ReadOnly Property mainForm As frmMain
        Get
            If Me.DesignMode Then
                Return Nothing
            End If
            If Me.ParentForm IsNot Nothing Then
                ' Nothing when the panel sits on any form other than frmMain.
                Return TryCast(Me.ParentForm, frmMain)
            End If

            Return Nothing
        End Get
    End Property
    '==========================================================================================================
    'System
    '==========================================================================================================
    Public ReadOnly Property AppPassword As String
        Get
            Return AppVars.AppPassword
        End Get
    End Property

End Class
