' Stand-in for the outside library's Windows Forms helpers: a form validator and a big-font message box.
Imports System.Text.RegularExpressions

Namespace RenleTro.Windows.Forms

    ' Keeps one rule per control; IsControlValid checks the control's current text against it.
    Public Class FormValidator
        Private ReadOnly _rules As New Dictionary(Of Control, Func(Of String, Boolean))

        Public Event MovingFocusToControl(ctrl As Control)

        Public Sub AddNotBlank(ctrl As Control, value As String)
            ctrl.Text = value
            _rules(ctrl) = Function(t) Not String.IsNullOrWhiteSpace(t)
        End Sub

        Public Sub AddCustomRegEx(ctrl As Control, value As String, pattern As String, allowBlank As Boolean)
            ctrl.Text = value
            _rules(ctrl) = Function(t) (allowBlank AndAlso t = "") OrElse Regex.IsMatch(t, pattern)
        End Sub

        ' A control with no rule is valid. On failure the event is raised, then the control is focused.
        Public Function IsControlValid(ctrl As Control) As Boolean
            If Not _rules.ContainsKey(ctrl) OrElse _rules(ctrl)(ctrl.Text) Then Return True
            RaiseEvent MovingFocusToControl(ctrl)
            ctrl.Focus()
            Return False
        End Function
    End Class

    ' Modal message in a big font. Buttons are named by their result ("btnYes", "btnOK" ...).
    Public Class BigMessageBox
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    defaultButton As MessageBoxDefaultButton) As DialogResult
            Return Show(text, caption, buttons, icon, defaultButton, 0)
        End Function

        ' The icon and options do not change this plain box.
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    defaultButton As MessageBoxDefaultButton, options As MessageBoxOptions) As DialogResult
            Dim results() As DialogResult
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                Case Else : results = {DialogResult.OK}
            End Select
            Dim big As New Font(Control.DefaultFont.FontFamily, 16)
            Using f As New Form With {.Text = caption, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                                      .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                      .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim body As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(12)}
                Dim row As New FlowLayoutPanel With {.AutoSize = True}
                body.Controls.Add(New Label With {.Text = text, .Font = big, .AutoSize = True, .MaximumSize = New Size(700, 0)})
                For Each r In results
                    row.Controls.Add(New Button With {.Text = r.ToString(), .Name = "btn" & r.ToString(), .DialogResult = r,
                                                      .Font = big, .AutoSize = True})
                Next
                body.Controls.Add(row)
                f.Controls.Add(body)
                f.AcceptButton = CType(row.Controls(Math.Min(defaultButton \ 256, results.Length - 1)), Button)
                Return f.ShowDialog()
            End Using
        End Function
    End Class

End Namespace
