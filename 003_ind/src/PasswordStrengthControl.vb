''' <summary>
''' Medidor de calidad de contraseña: sigue el texto de la caja asociada (txtPwdAtach, o la caja
''' interior de un textboxEx en txtPwdAtachVar) y pinta una barra con la puntuación 0-100 de
''' PasswordStrength.
''' </summary>
Public Class PasswordStrengthControl
    Inherits Control

    Private ReadOnly strength As New PasswordStrength
    ''' <summary>
    ''' Last score, 0 to 100 (PasswordStrength.CheckStrength2).
    ''' </summary>
    Private score As Integer = 0
    Private WithEvents m_txtPwdAtach As TextBox
    Private m_txtPwdAtachVar As textboxEx

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Caja de contraseña que se mide; Nothing deja de medir y vacía la barra.
    ''' </summary>
    Public Property txtPwdAtach As TextBox
        Get
            Return m_txtPwdAtach
        End Get
        Set(value As TextBox)
            m_txtPwdAtach = value
            checkPassword()
        End Set
    End Property

    ''' <summary>
    ''' Same as txtPwdAtach for a textboxEx: its inner TextBox is measured.
    ''' </summary>
    Public Property txtPwdAtachVar As textboxEx
        Get
            Return m_txtPwdAtachVar
        End Get
        Set(value As textboxEx)
            ' Suelta la caja de la variante anterior, si es la que se está midiendo
            If m_txtPwdAtachVar IsNot Nothing AndAlso m_txtPwdAtach Is m_txtPwdAtachVar.TextBoxObject Then txtPwdAtach = Nothing
            m_txtPwdAtachVar = value
            If value IsNot Nothing Then txtPwdAtach = value.TextBoxObject
        End Set
    End Property

    Private Sub m_txtPwdAtach_TextChanged(sender As Object, e As EventArgs) Handles m_txtPwdAtach.TextChanged
        checkPassword()
    End Sub

    Private Sub checkPassword()
        strength.SetPassword(If(m_txtPwdAtach Is Nothing, "", m_txtPwdAtach.Text))
        score = strength.CheckStrength(1)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim frame As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        Dim fillWidth As Integer = CInt(frame.Width * score / 100)
        If fillWidth > 0 Then
            Using br As New SolidBrush(scoreColor(score))
                e.Graphics.FillRectangle(br, 0, 0, fillWidth, frame.Height)
            End Using
        End If
        Using pn As New Pen(Me.ForeColor)
            e.Graphics.DrawRectangle(pn, frame)
        End Using
    End Sub

    ''' <summary>
    ''' Same bands as the verdicts of CheckStrength2: very weak, weak, good, strong, very strong.
    ''' </summary>
    Private Shared Function scoreColor(ByVal value As Integer) As Color
        If value < 20 Then Return Color.Red
        If value < 40 Then Return Color.Orange
        If value < 60 Then Return Color.Gold
        If value < 80 Then Return Color.YellowGreen
        Return Color.Green
    End Function

End Class
