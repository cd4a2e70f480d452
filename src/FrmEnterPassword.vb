''' <summary>
''' Asks for the Options password: a masked box with OK and Cancel.
''' </summary>
Public Class FrmEnterPassword
    Inherits Form

    Friend WithEvents txtPassword As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(20, 50), .Width = 300}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(140, 95), .Size = New Size(85, 35)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(235, 95), .Size = New Size(85, 35)}

    Public Sub New()
        Text = "Enter Password"
        Font = New Font("Tahoma", 12.0!)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(340, 145)
        Controls.AddRange(New Control() {New Label With {.Text = "Password:", .Location = New Point(20, 20), .AutoSize = True}, txtPassword, btnOK, btnCancel})
        ' Enter clicks OK and Esc clicks Cancel. Because the buttons set DialogResult, ShowDialog
        ' closes and returns OK or Cancel without any click handler.
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    ''' <summary>
    ''' Returns the text exactly as typed, untrimmed and unhashed. An empty box gives an empty
    ''' string, and the caller must compare it itself.
    ''' </summary>
    Public ReadOnly Property Password As String
        Get
            Return txtPassword.Text
        End Get
    End Property

End Class
