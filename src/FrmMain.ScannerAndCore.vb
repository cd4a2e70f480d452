' Runs the station's main-form behaviour around a tag grid, a handheld barcode scanner and a CORE
' client connection. Scans and the Enter key in the job-number box both feed SearchButtonProcess.
' It clears the grid and asks the connected CORE client for that job's cabinets. Scanner and CORE
' events arrive off the UI thread and are marshalled back with BeginInvoke before they touch
' controls. The Options menu item brackets its dialog: it sets _reInitializingDataLists, stops the
' printer and scanner, then reloads and reconnects to CORE only when the endpoint setting changed.
' Grid rows are coloured from each tag's print-error, printed and scanned flags, with darker
' shades for selected rows.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports RenleTro.Logger
Imports RenleTro.DorreLio.Core
Imports RenleTro.Threading
Imports RenleTro.Utilities
Imports RenleTro.Windows.Forms
Imports RenleTro.Zebra.BarcodeEngine

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Fields"

    ''' <summary>
    ''' Set by StationData_CoreRelease and cleared by StationData_CoreInitialize; while True,
    ''' btnSelectAll_Click and btnSearchReset_Click ignore clicks.
    ''' </summary>
    Private _reInitializingDataLists As Boolean

    ' Zebra Barcode Scanner
    Private _bce As BarcodeEngine
    ''' <summary>
    ''' Holds the last scanner reported by the engine, either from the connect-time list or from a
    ''' connection-change event; it is set to Nothing when a scanner reports a disconnect.
    ''' </summary>
    Private _scanner As scanner

    ' Core Client Local Variables
    Private _core As CoreClientControl
    ''' <summary>
    ''' Set from each authentication response in ClientAuth; True only when that response was not an
    ''' error.
    ''' </summary>
    Private _coreAuthenticated As Boolean
    ''' <summary>
    ''' Job name returned by the last successful authentication; it is passed to the barcode dialog
    ''' and the cabinet query, and cleared in the error paths when the client is found disconnected.
    ''' </summary>
    Private _coreJobName As String

    ' Feature switches: every feature of the station is on.
    Private ReadOnly _scnFeature_ChangeRowColor As New FeatureSwitch
    Private ReadOnly _scnFeature_Options As New FeatureSwitch
    Private ReadOnly _scnFeature_SelectAll As New FeatureSwitch
    Private ReadOnly _scnFeature_BarcodeScanner As New FeatureSwitch
    Private ReadOnly _scnFeature_Search As New FeatureSwitch
    Private ReadOnly _scnFeature_Core As New FeatureSwitch

    ''' <summary>
    ''' IsAllowed is a ReadOnly field initialised to True and never assigned elsewhere, so every
    ''' IsAllowed check in this file passes.
    ''' </summary>
    Private Class FeatureSwitch
        Public ReadOnly IsAllowed As Boolean = True
    End Class

#End Region 'Fields


#Region "Methods"

    Private Sub gvTags_RowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs)
        ' Decides one row's back colour on each paint request; it only handles real data rows, so
        ' negative handles keep the view's default look.
        If _scnFeature_ChangeRowColor.IsAllowed Then
            If e.RowHandle >= 0 Then

                ' Snapshot of the selected handles, used only to find out whether the row being
                ' painted is selected.
                Dim selectedRows As Integer() = gvTags.GetSelectedRows()
                Dim rowIsSelectedChange As Boolean = False

                ' All three status columns must hold Boolean values; a DBNull cell fails the
                ' implicit conversion and the row paint throws.
                Dim tagErrorPrint As Boolean = gvTags.GetRowCellValue(e.RowHandle, Config.PrmTagReportErrorPrint)
                Dim tagPrintedOff As Boolean = gvTags.GetRowCellValue(e.RowHandle, Config.PrmTagReportPrintedOff)
                Dim tagScanSuccess As Boolean = gvTags.GetRowCellValue(e.RowHandle, Config.PrmTagReportScanSuccess)
                ' A print error wins over both other flags (pink, red when selected). Otherwise:
                ' scanned gives light green/green, printed only gives yellow/dark goldenrod,
                ' neither gives no colour/dark gray.
                If tagErrorPrint = False Then
                    If tagPrintedOff Then
                        If tagScanSuccess Then
                            If selectedRows.Length > 0 Then
                                ' Each branch repeats the same linear search of the selection,
                                ' setting rowIsSelectedChange when this row's handle is found.
                                For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                                    Dim idx As Integer = selectedRows(ix)
                                    If e.RowHandle = idx Then
                                        rowIsSelectedChange = True
                                        Exit For
                                    End If
                                Next
                            End If
                            If rowIsSelectedChange = True Then
                                e.Appearance.BackColor = Color.Green
                            Else
                                e.Appearance.BackColor = Color.LightGreen
                            End If
                        Else
                            If selectedRows.Length > 0 Then
                                For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                                    Dim idx As Integer = selectedRows(ix)
                                    If e.RowHandle = idx Then
                                        rowIsSelectedChange = True
                                        Exit For
                                    End If
                                Next
                            End If
                            If rowIsSelectedChange Then
                                e.Appearance.BackColor = Color.DarkGoldenrod
                            Else
                                e.Appearance.BackColor = Color.Yellow
                            End If
                        End If
                    ElseIf tagScanSuccess Then
                        If selectedRows.Length > 0 Then
                            For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                                Dim idx As Integer = selectedRows(ix)
                                If e.RowHandle = idx Then
                                    rowIsSelectedChange = True
                                    Exit For
                                End If
                            Next
                        End If
                        If rowIsSelectedChange = True Then
                            e.Appearance.BackColor = Color.Green
                        Else
                            e.Appearance.BackColor = Color.LightGreen
                        End If
                    Else
                        If selectedRows.Length > 0 Then
                            For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                                Dim idx As Integer = selectedRows(ix)
                                If e.RowHandle = idx Then
                                    rowIsSelectedChange = True
                                    Exit For
                                End If
                            Next
                        End If
                        If rowIsSelectedChange Then
                            e.Appearance.BackColor = Color.DarkGray
                        Else
                            e.Appearance.BackColor = Color.Transparent
                        End If
                    End If
                Else
                    If selectedRows.Length > 0 Then
                        For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                            Dim idx As Integer = selectedRows(ix)
                            If e.RowHandle = idx Then
                                rowIsSelectedChange = True
                                Exit For
                            End If
                        Next
                    End If
                    If rowIsSelectedChange Then
                        e.Appearance.BackColor = Color.Red
                    Else
                        e.Appearance.BackColor = Color.LightPink
                    End If
                End If
                ' Whenever not every row is selected, the toggle button is put back to "Select
                ' All", so its text follows selection changes made directly in the grid.
                If ((Not gvTags.SelectedRowsCount = gvTags.RowCount) And Not btnSelectAll.Text = "Select All") Then btnSelectAll.Text = "Select All"

                ' Marks these appearance settings as taking priority, so the colour chosen here is
                ' meant to show even on selected rows.
                e.HighPriority = True

            End If
        End If
    End Sub

    Private Sub gvTags_RowClick(sender As Object, e As RowClickEventArgs) Handles gvTags.RowClick
        ' Printing is enabled for any clicked handle other than -1, and disabled for -1.
        btnSendToPrinter.Enabled = (Not e.RowHandle = -1)
    End Sub

    Private Sub btnMenu_Click(sender As Object, e As EventArgs) Handles btnMenu.Click
        ' Opens the menu at the button's top-left corner in screen coordinates, dropping upward
        ' and to the right.
        cmsMenu.Show(btnMenu.PointToScreen(New Point(0, 0)), ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        If _scnFeature_Options.IsAllowed Then
            Try
                ' Check Password Entry
                Dim ixResource As String = App.Configuration.InstalledResourceCode
                Dim bIsAuthorized As Boolean
                Dim bCancelled As Boolean = False
                ' Past the check below, bIsAuthorized is always True, so FrmOptions is always
                ' constructed with False.
                bIsAuthorized = CheckPasswordEntry(ixResource, bCancelled)
                If bIsAuthorized = False Then Exit Sub
                ' Teardown order before the dialog: mark lists as re-initialising, then stop the
                ' printer control and close the scanner engine.
                StationData_CoreRelease()
                DevCtrl_DevicesDisconnect()
                Using frm As New FrmOptions(Not bIsAuthorized)

                    ' Settings are captured before the dialog so the code after it can tell what
                    ' the user changed.
                    Dim coreEndPointName As String = App.Configuration.CoreEndPointName
                    Dim stationName As String = App.Configuration.StationName
                    Dim maxTagsOnScreen As Integer = App.Configuration.Max_Tags_On_Screen

                    frm.ShowDialog()

                    ' Runs after the dialog closes, whether or not settings changed, and
                    ' re-enables search and Select All.
                    StationData_CoreInitialize()

                    ' CORE is reconnected only for a changed endpoint, and only when the print
                    ' control has a non-empty printer serial number, which becomes the client's
                    ' serial.
                    If Not coreEndPointName = App.Configuration.CoreEndPointName Then
                        If _core IsNot Nothing Then StationData_CoreDisconnect()
                        If mPrintControl IsNot Nothing Then
                            If Not mPrintControl.PrinterSerialNbr = "" Then
                                StationData_CoreConnect(mPrintControl.PrinterSerialNbr)
                            End If
                        End If
                    End If
                    If Not stationName = App.Configuration.StationName Then
                        lblStationName.Text = App.Configuration.StationName
                        ' Centres the label in the form; for example, a form 1000 wide and a label
                        ' 200 wide give Left = 400. The "/" yields a Double that is rounded on
                        ' assignment.
                        lblStationName.Left = (Width / 2) - (lblStationName.Width / 2)
                    End If

                End Using
            Catch ex As Exception
                ' On failure the CORE label is forced to Disconnected only if a client exists and
                ' reports it is not connected.
                If _core IsNot Nothing Then
                    If _core.IsConnected = False Then
                        _coreJobName = ""
                        lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Disconnected")
                        lblCoreStatus.BackColor = Color.Red
                        lblCoreStatus.ForeColor = Color.Black
                    End If
                End If
                ' Log here
                AppLogger.LogMsg(LogLevel.Error, "Options Button Clicked - Error: {0}", ex)
            End Try
        End If
    End Sub

    Private Sub mnuBarcode_Click(sender As Object, e As EventArgs) Handles mnuBarcode.Click
        ' Receives the current job name, which is empty when no authentication has succeeded or
        ' after a disconnect error.
        Using frm As New FrmDisplayBarcode(_coreJobName)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuTags_Click(sender As Object, e As EventArgs) Handles mnuTags.Click
        ' Receives the current client as it stands, which can be Nothing if CORE was never
        ' connected or was disconnected.
        Using frm As New FrmReport(_core)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub

#Region "Core CLient"

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        If _scnFeature_SelectAll.IsAllowed Then
            If Not _reInitializingDataLists Then
                ' The button's text is its only state: "Select All" selects every row, and any
                ' other text clears the selection.
                If btnSelectAll.Text = "Select All" Then
                    If gvTags.RowCount > 0 Then
                        gvTags.SelectAll()
                        btnSelectAll.Text = "Unselect All"
                        btnSendToPrinter.Enabled = True
                    End If
                Else
                    If gvTags.RowCount > 0 Then
                        Dim selectedRows As Integer() = gvTags.GetSelectedRows()
                        ' Unselect all rows
                        For ix As Integer = 0 To gvTags.SelectedRowsCount - 1
                            Dim idx As Integer = selectedRows(ix)
                            gvTags.UnselectRow(idx)
                        Next
                        btnSelectAll.Text = "Select All"
                        btnSendToPrinter.Enabled = False
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtJobNum_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtJobNum.KeyPress

        ' Enter runs a search with no scan data, so SearchButtonProcess uses the text box. Unlike
        ' the button, this path does not check _reInitializingDataLists.
        Select Case e.KeyChar
            Case ControlChars.Cr
                SearchButtonProcess(Nothing)
        End Select

    End Sub

    Private Sub btnSearchReset_Click(sender As Object, e As EventArgs) Handles btnSearchReset.Click
        If Not _reInitializingDataLists Then
            ' The "&" marks the Alt mnemonic. When the text is anything else, the button acts as
            ' Reset: it clears the grid and the job number and goes back to Search mode.
            If btnSearchReset.Text = "&Search" Then
                SearchButtonProcess(Nothing)
            Else
                clearTags()
                txtJobNum.Text = String.Empty
                btnSearchReset.Text = "&Search"
            End If
        End If

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        ' The label's Tag holds a format string with a {0} slot for the count; it is reset to 0
        ' and re-centred the same way as the station name.
        lblTagCount.Text = String.Format(lblTagCount.Tag.ToString, 0)
        lblTagCount.Left = (Width / 2) - (lblTagCount.Width / 2)
        _tagDataSet.TagData.Clear()
        ' Commits the emptied table so it carries no pending changes afterwards.
        _tagDataSet.TagData.AcceptChanges()

    End Sub

#Region "Barcode Scanner Methods"

    Private Sub DevCtrl_BarCodeScanner_StatusUpdate()

        ' Attached means an engine exists and reports at least one connected scanner; otherwise
        ' the label shows Disconnected in red.
        Dim bIsAttached As Boolean = False
        If _bce IsNot Nothing Then
            bIsAttached = (_bce.NumberOfConnectedScanners > 0)
        End If
        lblScannerStatus.Text = String.Format(lblScannerStatus.Tag.ToString, If(bIsAttached, "Connected", "Disconnected"))
        lblScannerStatus.BackColor = If(bIsAttached, Color.LimeGreen, Color.Red)
        lblScannerStatus.ForeColor = Color.Black

    End Sub

    Private Sub DevCtrl_BarCodeScanner_Connect()
        If _scnFeature_BarcodeScanner.IsAllowed Then
            '' Command Rejection is caused when Scanner not connected or Scanner not responding to command.
            '' Force scanner into a connection mode
            '   Procedure
            '       Step 1: Disconnect Scanner from computer usb port
            '       Step 2: Program Scanner to connect using Connect to 123Scan PC
            '           -- Scan Bar Code below to prompt a QR Code for scanner to search for,
            '                   scan physical QR code to put scanner back into disconnected mode

            '' Zebra Barcode Scanner
            Try
                ' A new engine is created on each call and replaces any earlier one in _bce.
                _bce = New BarcodeEngine()
                _bce.Open()
                _bce.UpdateScanToConnectImage(CMDGetPairingBarcode.Protocol.Scanning_Series_1, CMDGetPairingBarcode.DefaultOption.AllCharacter_DefaultValue, CMDGetPairingBarcode.ImageSize.Big)
                ' Both events can fire on the engine's own thread; their handlers marshal to the
                ' UI thread themselves.
                AddHandler _bce.ScannerConnectionChange, New BarcodeEngine.ScannerConnectionChangeDelegate(AddressOf DevCtrl_BarCodeScanner_ScannerConnectStatusChange)
                AddHandler _bce.BarcodeRead, New BarcodeEngine.BarcodeReadDelegate(AddressOf DevCtrl_BarCodeScanner_BarCodeReceived)

                If _bce.NumberOfConnectedScanners > 0 Then
                    ' Every connected scanner is logged, but _scanner keeps only the last one
                    ' enumerated.
                    For Each scn As scanner In _bce.ConnectedScanners()
                        AppLogger.LogMsg(LogLevel.Normal, "Save Scanner Variable Instance: {0}", scn.GUID)
                        _scanner = scn
                    Next
                    ' The status label is refreshed here only when a scanner is already attached;
                    ' with none attached, it is left as it was until a connection-change event
                    ' arrives.
                    DevCtrl_BarCodeScanner_StatusUpdate()
                End If

            Catch ex As Exception
                ' A failure in any step is logged as a warning and not rethrown; _bce keeps
                ' whatever was assigned before the failure.
                AppLogger.LogMsg(LogLevel.Warning, "Ctrl: {0} Sub: {1} Error: {2}", Me.Name, "DevCtrl_BarCodeScanner_Connect", ex.ToString)
            End Try
        End If
    End Sub

    Private Sub DevCtrl_BarCodeScanner_Disconnect()
        Try
            ' New delegate instances still remove the earlier subscriptions, because delegates
            ' compare equal by target and method. If _bce is Nothing, this line throws and the
            ' Catch logs it.
            RemoveHandler _bce.ScannerConnectionChange, New BarcodeEngine.ScannerConnectionChangeDelegate(AddressOf DevCtrl_BarCodeScanner_ScannerConnectStatusChange)
            RemoveHandler _bce.BarcodeRead, New BarcodeEngine.BarcodeReadDelegate(AddressOf DevCtrl_BarCodeScanner_BarCodeReceived)

            _bce.Close()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Warning, "Ctrl: {0} Sub: {1} Error: {2}", Me.Name, "DevCtrl_BarCodeScanner_Disconnect", ex.ToString)
        End Try
    End Sub

    Private Sub DevCtrl_DevicesDisconnect()
        ' The printer is stopped before the scanner engine is closed.
        StopPrintControl()
        DevCtrl_BarCodeScanner_Disconnect()
    End Sub

    Private Sub DevCtrl_BarCodeScanner_BarCodeReceived(ByVal m As scanner, ByVal barcode As BarcodeScanData)
        '' When using the button press to trigger the scan, most often the DataHandler method below on the UI thread.
        '' So checking for IvokeRequired will ensure that we are on the UI thread since the Barcode read function was updating
        '' the UI.  This cause the program to lock-up.
        '' Added Check for IvokeRequired to sop program from opening up window many times.
        If Me.InvokeRequired Then
            ' BeginInvoke queues the call on the UI thread and returns at once, so the scanner's
            ' thread is not held while the search runs and shows dialogs.
            Me.BeginInvoke(New BarcodeEngine.BarcodeReadDelegate(AddressOf DevCtrl_BarCodeScanner_BarCodeReceived), {m, barcode})
            Return
        End If

        ' Passing the scan data makes the search use the scanned text in place of the text box.
        SearchButtonProcess(barcode)

    End Sub

    Private Sub DevCtrl_BarCodeScanner_ScannerConnectStatusChange(ByVal m As scanner, ByVal connected As Boolean)
        If _scnFeature_BarcodeScanner.IsAllowed Then
            '' 05/20/2022 - MOVE TO CORRECT THREAD (UI)
            If Me.InvokeRequired Then
                ' Re-enters this same handler on the UI thread with the same arguments, then
                ' returns from the background call.
                Me.BeginInvoke(New BarcodeEngine.ScannerConnectionChangeDelegate(AddressOf DevCtrl_BarCodeScanner_ScannerConnectStatusChange), {m, connected})
                Return
            End If

            If connected Then
                _scanner = m
            Else
                _scanner = Nothing
            End If

            ' This pause runs on the UI thread, so the form stops responding for half a second
            ' before the status is refreshed.
            System.Threading.Thread.Sleep(500)

            DevCtrl_BarCodeScanner_StatusUpdate()

            ' Logged after the label update; the scanner object m is used for its details whether
            ' it connected or disconnected.
            AppLogger.LogMsg(LogLevel.Normal, "Scanner ID: {0} Detected Model: {1}, Serial Number: {2} is {3}", m.ScannerId, m.ModelNumber, m.SerialNumber, IIf(connected, "Connected", "Disconnected"))

        End If
    End Sub

#End Region

#End Region

#Region "Local Methods"

    Private Sub SearchButtonProcess(ByVal barcode As BarcodeScanData)
        If _scnFeature_Search.IsAllowed Then
            Try
                Dim strScanText As String = ""
                ' Scan text is trimmed, typed text is not. For example, a scan of " 12345 "
                ' becomes "12345", which is both written into the box and searched.
                If barcode IsNot Nothing Then
                    strScanText = barcode.BarcodeData().Trim
                End If
                Dim jobNbr As String = strScanText
                If strScanText = "" Then
                    jobNbr = txtJobNum.Text
                Else
                    txtJobNum.Text = strScanText
                End If

                ' Clear Filters & Grid here
                clearTags()

                If _core IsNot Nothing Then
                    If _core.IsConnected Then
                        If _core.IsRunning() Then
                            Dim r As ComponentMstr2ListResponse = Nothing
                            ' r and _coreJobName are handed to the client along with the job
                            ' number; the outcome is judged only from r afterwards.
                            _core.GetCabinets2_ByJobNbr(jobNbr, r, _coreJobName)
                            If r Is Nothing OrElse r.ListCnt <= 0 Then
                                ' A count of exactly 0 means "No Records". A missing response or a
                                ' negative count, for example ListCnt = -1, shows "Unknown Code".
                                If r IsNot Nothing AndAlso r.ListCnt = 0 Then
                                    BigMessageBox.Show("Data NOT Found - No Records", "Search Button Click", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                                Else
                                    BigMessageBox.Show("Data NOT Found - Unknown Code", "Search Button Click", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any failure, including one inside the query, is logged and not shown to the
                ' user.
                AppLogger.LogMsg(LogLevel.Error, "Failure While trying to initialize the search button click - {0}", ex.Message & vbTab & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Before the Options dialog: search and Select All wait until the devices run again. The
    ''' CORE stays connected.
    ''' </summary>
    Private Sub StationData_CoreRelease()
        ' The flag is cleared again only in StationData_CoreInitialize, after the Options dialog
        ' closes.
        _reInitializingDataLists = True
    End Sub

    ''' <summary>
    ''' After the Options dialog: the printer and the scanner run again with the saved settings.
    ''' </summary>
    Private Sub StationData_CoreInitialize()
        LoadSiComponent()
        ' Cleared only after LoadSiComponent returns, so the guarded buttons stay inert until
        ' then.
        _reInitializingDataLists = False
    End Sub

    Private Sub StationData_CoreConnect(ByVal serialNbr As String)
        If _scnFeature_Core.IsAllowed Then
            Try
                ' An existing client is shut down first, which also removes its handlers, so
                ' callbacks are not handled twice by an old and a new subscription.
                If _core IsNot Nothing Then StationData_CoreDisconnect()
                AppLogger.LogMsg(LogLevel.Normal, "Control: {0} Trying to connect to CORE EndPoint: {1}", Me.Name, App.Configuration.CoreEndPointName)

                _core = New CoreClientControl(App.Configuration.CoreEndPointName, serialNbr)
                ' Client events are subscribed before Start, so the first authentication and
                ' status changes are not missed; their handlers marshal to the UI thread.
                AddHandler _core.AuthenticationChanged, AddressOf ClientAuth
                AddHandler _core.ConnectionStatusChanged, AddressOf StatusChanged
                AddHandler CoreCallbackHandler.StationItemsEvent, AddressOf OnComponentsReceived
                AddHandler CoreCallbackHandler.VisibilityMonitorEvent, AddressOf OnVisibilityTagReceived
                AddHandler CoreCallbackHandler.Label_AppliedEvent, AddressOf OnLabelApplied
                AppLogger.LogMsg(LogLevel.Normal, "About to start the CLIENT CORE Thread...")
                ' Start returns without waiting for authentication; the label turns green later,
                ' in ClientAuth or StatusChanged.
                _core.Start()
            Catch ex As Exception
                If _core IsNot Nothing Then
                    If _core.IsConnected = False Then
                        _coreJobName = ""
                        lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Disconnected")
                        lblCoreStatus.BackColor = Color.Red
                        lblCoreStatus.ForeColor = Color.Black
                    End If
                End If
                AppLogger.LogMsg(LogLevel.Error, "Error on when connecting to CORE Service - {0}", ex.Message + ex.ToString)
            End Try
        End If
    End Sub

    Private Sub StationData_CoreDisconnect()
        If _scnFeature_Core.IsAllowed Then
            Try
                If _core IsNot Nothing Then
                    ' Handlers are removed before shutdown, so no callbacks reach the form while
                    ' the client is stopping.
                    RemoveHandler _core.ConnectionStatusChanged, AddressOf StatusChanged
                    RemoveHandler _core.AuthenticationChanged, AddressOf ClientAuth
                    RemoveHandler CoreCallbackHandler.StationItemsEvent, AddressOf OnComponentsReceived
                    RemoveHandler CoreCallbackHandler.VisibilityMonitorEvent, AddressOf OnVisibilityTagReceived
                    RemoveHandler CoreCallbackHandler.Label_AppliedEvent, AddressOf OnLabelApplied
                    ' The call sequence is a waited shutdown of up to 2000 ms, a fixed 2500 ms
                    ' sleep, then a plain Shutdown. The caller is blocked for at least 2.5
                    ' seconds.
                    _core.ShutdownWithWait(2000)
                    Threading.Thread.Sleep(2500)
                    _core.Shutdown()
                End If

                ' Cleared and shown as Disconnected even when there was no client, so this can be
                ' called unconditionally.
                _core = Nothing

                lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Disconnected")
                lblCoreStatus.BackColor = Color.Red
                lblCoreStatus.ForeColor = Color.Black
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Error While Releasing Core - {0}", ex.Message + vbTab + ex.ToString)
            End Try
        End If

    End Sub

    Private Sub ClientAuth(ByVal obj As Object, ByVal resp As CoreAuthResponse)
        If _scnFeature_Core.IsAllowed Then
            Try
                If Me.InvokeRequired Then
                    BeginInvoke(New CoreClientControl.AuthenticationChangedDelegate(AddressOf ClientAuth), {obj, resp})
                    Return
                Else
                    ' A missing response is replaced by an Indeterminate error response, so the
                    ' code below always has an ErrMsg and IsError to read.
                    If resp Is Nothing Then
                        resp = New CoreAuthResponse(ErrorCode.Indeterminate, "ClientAuth EVENT failed to return response data")
                    End If

                    ' Log the authentication
                    AppLogger.LogMsg(LogLevel.Normal, "Authentication Status: {0}", resp.ErrMsg.ToString)
                    _coreAuthenticated = Not resp.IsError
                    ' Green needs both a non-error response and a live connection. "And" evaluates
                    ' both sides, so _core.IsConnected is always read here.
                    If _coreAuthenticated And _core.IsConnected Then
                        lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Connected")
                        lblCoreStatus.BackColor = Color.LimeGreen
                        lblCoreStatus.ForeColor = Color.Black
                        ' The job name is taken only on a successful, connected authentication;
                        ' the failure branch leaves the previous value in place.
                        _coreJobName = resp.Name
                    Else
                        lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Disconnected")
                        lblCoreStatus.BackColor = Color.Red
                        lblCoreStatus.ForeColor = Color.Black
                    End If

                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Error While Handling Incoming Event - {0}", ex.Message & vbTab & ex.ToString)
            End Try
        End If
    End Sub

    Private Sub StatusChanged(ByVal obj As Object, ByVal connected As Boolean)
        If _scnFeature_Core.IsAllowed Then
            Try
                If Me.InvokeRequired Then
                    BeginInvoke(New CoreClientControl.ConnectionStatusChangedDelegate(AddressOf StatusChanged), {obj, connected})
                    Return
                Else
                    ' Log the connection status
                    AppLogger.LogMsg(LogLevel.Normal, "Connection Status: {0}", connected.ToString)
                    ' This handler only ever turns the label green; a False status is logged and
                    ' the label is left unchanged here.
                    If connected And _core.IsConnected Then
                        lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString, "Connected")
                        lblCoreStatus.BackColor = Color.LimeGreen
                        lblCoreStatus.ForeColor = Color.Black
                    End If
                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Error While Handling Incoming Event - {0}", ex.Message & vbTab & ex.ToString)
            End Try
        End If
    End Sub

#End Region

#End Region

End Class
