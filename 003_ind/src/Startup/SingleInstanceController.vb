' Runs the program as a single-instance Windows Forms application. StartUp.Start enables visual
' styles and runs the controller, whose base class builds frmMain through OnCreateMainForm. A
' later launch does not open a second window: the running instance shows its main form and hands
' the new command line to ArgumentController.
Imports ind
Imports ind.win

Namespace Global.Startup
    Public Class SingleInstanceController
        Inherits Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase

        Public Sub New()
            ' Set in the constructor so it is in force before Run starts the first instance.
            Me.IsSingleInstance = True

        End Sub
        Private Sub this_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MainForm.Show()
            MainForm.BringToFront()
            Try
                e.BringToForeground = True
                Msg.mInformation("  MyApplication_StartupNextInstance()" & DateTime.Now, "")
                Dim argumentController As New ind.crypt.ArgumentController
                argumentController.ArgumentSwitch(e.CommandLine)

            Catch ex As Exception
                Msg.mError(ex, "")
            End Try

        End Sub

        Protected Overrides Sub OnCreateMainForm()
            MainForm = New frmMain
        End Sub
        Public Overloads Sub Run(ByVal args() As String)
            MyBase.Run(args)

        End Sub

    End Class
    Public Class StartUp
        Public Sub New()

        End Sub
        Public Sub Start()
            Windows.Forms.Application.EnableVisualStyles()
            Dim controller As New SingleInstanceController()
            Try
                ' Skip(1) drops the executable path, which GetCommandLineArgs returns as its first
                ' element.
                controller.Run(Environment.GetCommandLineArgs.Skip(1).ToArray())
            Catch ex As Exception
                Msg.mError(ex, "")
            End Try

        End Sub

    End Class

End Namespace
