' An options dialog that shows settings from App.Configuration, checks them with a FormValidator
' and writes them back only when OK passes validation. Menu buttons in tlpMenu are tied to tab
' pages by swapping the three-character name prefix ("btnGeneral" to "tabGeneral").
' ResetButtonColor highlights a button and calls SelectCorrespondingPanel, which hands the tab to
' SelectPanel to switch pages and set the title. The validator's focus event also goes through
' SelectPanel. A password change is handled apart from OK: it compares SHA-256 hashes and writes
' the configuration at once.
Imports RenleTro
Imports RenleTro.Windows.Forms
Imports RenleTro.Utility

Public Class FrmOptions

    ''' <summary>
    ''' Last tab chosen through SelectPanel, so choosing it again does nothing; OnLoad clears it so
    ''' the first selection always applies.
    ''' </summary>
    Private _currentTab As TabPage = Nothing
    Private ReadOnly _viewOnly As Boolean = False
    Private ReadOnly _oskb As New OnScreenKeyboardButton()
    Private _mValidator As FormValidator

    Public Sub New(ByVal ViewOnly As Boolean)
        InitializeComponent()
        _viewOnly = ViewOnly
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        'Set the label to read the current version of the binary assembly
        Me.lblVersion.Text = "Version: " + My.Application.Info.Version.ToString

        ' Each page is disabled rather than the tab control, so pages can still be switched in
        ' view-only mode while their fields cannot be edited.
        For Each tp In tbcPanels.TabPages
            DirectCast(tp, Control).Enabled = Not _viewOnly
        Next

        _currentTab = Nothing
        ' This call already selects tabGeneral through SelectCorrespondingPanel, so the next call
        ' finds _currentTab equal and changes nothing.
        ResetButtonColor(btnGeneral)
        SelectCorrespondingPanel(btnGeneral)

        ' The validator must exist before LoadGeneral, which registers the fields with it.
        _mValidator = New FormValidator
        AddHandler _mValidator.MovingFocusToControl, AddressOf MValidator_MovingFocusToControl

        LoadGeneral()
    End Sub

    Private Sub LoadGeneral()
        With Me.cbEnableVerboseLogging
            .Checked = App.Configuration.VerboseLoggingEnabled
        End With

        ' Each field is registered together with its stored configuration value; Validate later
        ' checks these same three controls.
        _mValidator.AddNotBlank(txtCoreEndpointName, App.Configuration.CoreEndPointName)
        _mValidator.AddNotBlank(txtStationName, App.Configuration.StationName)
        _mValidator.AddCustomRegEx(txtPrinterIP, App.Configuration.PrinterIPAddress, RegularExpressions.IPADDRESSREGEX, False)
    End Sub


    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' On the first invalid field Validate returns False and DialogResult stays unset, so the
        ' dialog remains open.
        If Validate() Then
            Save()
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Shared by both menu buttons; if the cast yields Nothing, ResetButtonColor only clears the
    ''' colours.
    ''' </summary>
    Private Sub btnGeneral_Click(sender As Object, e As EventArgs) Handles btnGeneral.Click, btnSecurity.Click
        Dim b As Button = TryCast(sender, Button)

        'Set the color to buttons
        ResetButtonColor(b)

    End Sub

    Private Sub btnSetNewPassword_Click(sender As System.Object, e As System.EventArgs) Handles btnSetNewPassword.Click

        ' The stored value is a hash, so the typed current password is hashed and compared; on
        ' success the three boxes are cleared, on mismatch they keep their text.
        If Security.EncryptStringSHA256(txtCurrentPassword.Text) = App.Configuration.InstalledResourceCode Then

            If txtNewPassword1.Text = txtNewPassword2.Text Then
                App.Configuration.InstalledResourceCode = Security.EncryptStringSHA256(txtNewPassword1.Text)
                App.Configuration.Write()
                txtCurrentPassword.Text = Nothing
                txtNewPassword1.Text = Nothing
                txtNewPassword2.Text = Nothing
            Else
                BigMessageBox.Show("New password mismatch! Please try again", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End If

        Else
            BigMessageBox.Show("Current password is not correct! Please try again", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        End If

    End Sub

    Public Sub MValidator_MovingFocusToControl(Ctrl As Control)
        ' A control whose direct parent is not a TabPage gives Nothing, which SelectPanel ignores.
        SelectPanel(TryCast(Ctrl.Parent, TabPage))
    End Sub

    Private Sub SelectCorrespondingPanel(b As Button)
        If b IsNot Nothing Then
            ' For example "btnSecurity".Substring(3) is "Security", so the page looked up is
            ' "tabSecurity".
            Dim t As TabPage = TryCast(ControlNamed(tbcPanels, "tab" + b.Name.Substring(3)), TabPage)
            SelectPanel(t, b)
        End If
    End Sub

    Private Sub SelectPanel(t As TabPage,
                            Optional b As Button = Nothing)
        If t IsNot Nothing AndAlso Not t.Equals(_currentTab) Then
            Me.tbcPanels.SelectedTab = t
            _currentTab = t

            ' When called from the validator no button is known, so it is found by mapping the tab
            ' name back to "btn" plus the suffix.
            If b Is Nothing Then
                b = ControlAtLocation(Me.tlpMenu, PanelControlName(t))
            End If

            If b IsNot Nothing Then
                Me.lblOptionName.Text = b.Text + " Options"
            Else
                Me.lblOptionName.Text = "Options"
            End If
        End If
    End Sub

    Private Sub cbEnableVerboseLogging_CheckedChanged(sender As Object, e As EventArgs) Handles cbEnableVerboseLogging.CheckedChanged
        If Me.cbEnableVerboseLogging.Checked Then
            Me.cbEnableVerboseLogging.ImageIndex = 0
            ' The logger swap happens as soon as the box changes, even if the dialog is later
            ' cancelled; the setting itself is only saved by Save.
            Logger.AppLogger.Add(New Logger.FileLogger(Logger.LogLevel.Verbose))
            Logger.AppLogger.Remove(New Logger.FileLogger(Logger.LogLevel.Normal))
        Else
            Me.cbEnableVerboseLogging.ImageIndex = 1
            Logger.AppLogger.Add(New Logger.FileLogger(Logger.LogLevel.Normal))
            Logger.AppLogger.Remove(New Logger.FileLogger(Logger.LogLevel.Verbose))
        End If

    End Sub

    Private Function Validate() As Boolean

        ' Fields are checked in a fixed order (printer IP, core endpoint, station); only the first
        ' failure is reported, and its field on tabGeneral gets focus.
        If Not _mValidator.IsControlValid(txtPrinterIP) Then
            BigMessageBox.Show("Please enter a valid Printer IP Address.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral") : txtPrinterIP.Select() : Return False
        ElseIf Not _mValidator.IsControlValid(txtCoreEndpointName) Then
            BigMessageBox.Show("Please enter a valid Core EndPoint Name.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral") : txtCoreEndpointName.Select() : Return False
        ElseIf Not _mValidator.IsControlValid(txtStationName) Then
            BigMessageBox.Show("Please enter a valid Station.", "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral") : txtStationName.Select() : Return False
        End If

        Return True
    End Function

    Private Sub Save()
        App.Configuration.PrinterIPAddress = txtPrinterIP.Text
        App.Configuration.CoreEndPointName = txtCoreEndpointName.Text
        App.Configuration.StationName = txtStationName.Text
        App.Configuration.VerboseLoggingEnabled = cbEnableVerboseLogging.Checked

        ' Write stores the whole configuration, not just the four values set above.
        App.Configuration.Write()
    End Sub

    Private Function ControlAtLocation(TLP As TableLayoutPanel,
                                       CtrlName As String) As Button
        If TLP Is Nothing Then Return Nothing
        Return TryCast(ControlNamed(TLP, CtrlName), Button)
    End Function

    ''' <summary>
    ''' Direct children are searched before any descendants, so a shallow match wins over a deeper
    ''' one with the same name; Nothing means no match anywhere.
    ''' </summary>
    Private Function ControlNamed(Ctrl As Control, Name As String) As Control

        For Each c As Control In Ctrl.Controls
            If c.Name = Name Then Return c
        Next

        For Each c As Control In Ctrl.Controls
            Dim Found As Control = ControlNamed(c, Name)
            If Found IsNot Nothing Then Return Found
        Next

        Return Nothing

    End Function

    Private Function PanelControlName(TP As TabPage) As String
        ' Inverse of the mapping in SelectCorrespondingPanel: "tabGeneral" gives "btnGeneral".
        Return "btn" + TP.Name.Substring(3)
    End Function

    Private Sub ResetButtonColor(b As Button)

        ' Every control in tlpMenu must be a Button, as the loop variable's type requires.
        For Each mb As Button In tlpMenu.Controls
            mb.BackColor = System.Drawing.SystemColors.Control
        Next

        If b IsNot Nothing Then
            b.BackColor = Color.LightGreen
            SelectCorrespondingPanel(b)
        End If

    End Sub

End Class
