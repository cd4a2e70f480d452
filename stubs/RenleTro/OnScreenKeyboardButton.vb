' Stand-in for the outside library's on-screen keyboard button; the keyboard itself is the host system's program.
Imports System.Diagnostics

Namespace RenleTro

    Public Class OnScreenKeyboardButton
        Inherits Button

        Public Property FocusControl As Control

        ' Puts focus back on FocusControl and starts the host's on-screen keyboard if it has one.
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If FocusControl IsNot Nothing Then FocusControl.Focus()
            Try
                Process.Start(New ProcessStartInfo(If(Environment.OSVersion.Platform = PlatformID.Unix, "onboard", "osk.exe")) With {.UseShellExecute = False})
            Catch ex As Exception
                ' No on-screen keyboard on this host.
            End Try
        End Sub
    End Class

End Namespace
