''' <summary>
''' Restores the window bounds and state that FrmMain.SaveWindowState wrote to the settings.
''' </summary>
Public Class ControlApp

    Public Shared Sub ApplyDefaults(ByVal frm As Form)
        If Not App.Configuration.Bounds.IsEmpty Then
            frm.StartPosition = FormStartPosition.Manual
            frm.Bounds = App.Configuration.Bounds
        End If
        frm.WindowState = App.Configuration.WindowState
    End Sub

End Class
