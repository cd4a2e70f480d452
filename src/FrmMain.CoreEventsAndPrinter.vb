' Handles the main form's incoming station events and its tag printer. A component list for a job
' is reduced to one entry per assembly bar code and turned into ComponentsMstr rows. Those rows
' get printed and scanned flags from the job's asset records, are sorted, and are added to the tag
' grid. A printed-state map keyed by grid row index is then rebuilt. Visibility observations and
' label-applied events are decoded from EPC hex; observations add rows to the visible-tag grid,
' and applied labels set ScanSuccess on the matching tag row. Each event handler re-posts itself
' to the UI thread with BeginInvoke. StartPrintControl and StopPrintControl create and tear down
' the printer control, whose events drive the status label.
Imports System.Threading
Imports RenleTro.PLCLibrary
Imports CabineTRACK.DorreLio.TagStructure
Imports RenleTro.Logger
Imports RenleTro.DorreLio.Core
Imports RenleTro.WebService
Imports RenleTro.Zebra
Imports RenleTro
Imports System.Configuration
Imports CabineTRACK.DorreLio
Imports RenleTro.DorreLio
Imports RenleTro.DorreLio.Core.StationControl
Imports Westwind.Utilities
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by StartPrintControl and reset to Nothing by StopPrintControl; UpdatePrinterStatusText
    ''' treats Nothing as disconnected.
    ''' </summary>
    Private mPrintControl As PrinterControl                     'The printer control object.
    ''' <summary>
    ''' Each component row built in OnComponentsReceived takes tagSeq + 1 as its _Id, and tagSeq
    ''' then advances. With tagSeq at 4, three components get ids 5, 6 and 7, and tagSeq ends at 7.
    ''' </summary>
    Dim tagSeq As Integer

#Region "Printer"

    ''' <summary>
    ''' Loads one job's components into the tag grid. A Nothing or empty response changes nothing,
    ''' and any exception is logged rather than rethrown.
    ''' </summary>
    Private Sub OnComponentsReceived(assemblyList As ComponentMstr2ListResponse)
        Try

            If Me.InvokeRequired Then
                ' BeginInvoke queues the same call on the UI thread and returns at once; the
                ' queued call then takes the Else branch.
                Me.BeginInvoke(New StationItemsDelegage(AddressOf OnComponentsReceived), assemblyList)
            Else

                If assemblyList IsNot Nothing AndAlso assemblyList.ComponentList2 IsNot Nothing AndAlso assemblyList.ComponentList2.Count > 0 Then
                    ' Tags are cleared only once the response holds components, so an empty reply
                    ' leaves the current grid untouched.
                    ClearTags()
                    'NOTE: Make assembly list distinct based on asmbly bar code
                    Dim distinctlist = New List(Of String)()
                    For Each item As ComponentMstr2 In assemblyList.ComponentList2
                        ' Only the first component for each AssblyBarCode is kept, and later
                        ' duplicates are dropped. Kept items are appended to jobComponents, and
                        ' the first of them supplies the job number below.
                        If Not distinctlist.Contains(item.AssblyBarCode) Then
                            jobComponents.Add(item)
                            distinctlist.Add(item.AssblyBarCode)
                        End If
                    Next
                    Dim newComponents As New List(Of dsComponentMstr.ComponentsMstrRow)
                    Dim assetList As New AssetMstrListResponse()
                    If _core IsNot Nothing AndAlso _core.IsConnected Then

                        ' If the core is missing or disconnected, assetList stays empty and no row
                        ' gets its PrintedOff or ScanSuccess flag preset.
                        _core.AssetMaster_GetByJobNbr(jobComponents.Item(0).JobNbr, assetList)
                    End If
                    txtJobNum.Text = Me.jobComponents.Item(0).JobNbr
                    For Each cmpnt As ComponentMstr2 In jobComponents
                        ' The suffix is the bar code's last character. An empty bar code makes
                        ' Substring throw, and the outer Catch then ends the whole load.
                        Dim cabsuffix As String = cmpnt.AssblyBarCode.Substring(cmpnt.AssblyBarCode.Length - 1)
                        ' A blank Type is derived from the suffix: L gives 1, F gives 2, R gives
                        ' 3, and anything else gives 15. These are the same codes
                        ' OnVisibilityTagReceived turns back into letters.
                        If cmpnt.Type = "" Then
                            If cabsuffix = "L" Then
                                cmpnt.Type = 1
                            ElseIf cabsuffix = "R" Then
                                cmpnt.Type = 3
                            ElseIf cabsuffix = "F" Then
                                cmpnt.Type = 2
                            Else
                                cmpnt.Type = 15
                            End If
                        End If
                        Dim cmpnttyp As String = MapDinFromScan(cmpnt.Type)
                        ' The job number is split at its first dash, so "1234-07" yields jobno
                        ' 1234 and blockno "07". With no dash, IndexOf returns -1 and Substring
                        ' throws.
                        Dim dashIndex As Integer = cmpnt.JobNbr.IndexOf("-"c)
                        Dim len As Integer = cmpnt.JobNbr.Length
                        Dim jobno As Integer = CInt(cmpnt.JobNbr.Substring(0, dashIndex))
                        Dim blockno As String = cmpnt.JobNbr.Substring(dashIndex + 1, len - (dashIndex + 1))

                        Dim cmp As dsComponentMstr.ComponentsMstrRow = _dsComponentMstr_Desktop.ComponentsMstr.NewComponentsMstrRow()
                        cmp._Id = tagSeq + 1
                        cmp.JobNbr = cmpnt.JobNbr
                        cmp.JobName = cmpnt.JobName
                        cmp.Style = cmpnt.Style
                        cmp.StyleDesc = cmpnt.StyleDesc
                        ' A blank style description is stored as eight spaces.
                        If cmp.StyleDesc = "" Then
                            cmp.StyleDesc = "        "
                        End If

                        cmp.ColorCode = cmpnt.ColorCode
                        cmp.ColorDesc = cmpnt.ColorDesc
                        cmp.Acct = cmpnt.Acct
                        cmp.WO = cmpnt.WO
                        cmp.Height = 0
                        cmp.Width = 0

                        ' "X" marks a component with assembly number 0 and no CmpntAssblyId.
                        ' Otherwise the number is joined to the bar code's last letter, so
                        ' AssblyNum 12 with a code ending in "L" gives "12L". And evaluates both
                        ' sides.
                        If cmpnt.AssblyNum = 0 And cmpnt.CmpntAssblyId = "" Then
                            cmp._Assembly = "X"
                        Else
                            cmp._Assembly = cmpnt.AssblyNum & cmpnt.AssblyBarCode.Substring(cmpnt.AssblyBarCode.Length - 1)

                        End If
                        cmp.Component = cmpnt.AssblyNum
                        cmp.Qty = cmpnt.DoorCount
                        cmp.Cabinet = cmpnt.AssblyNum
                        cmp.Type = cmpnttyp
                        cmp.WITInfo = cmpnt.WITInfo
                        cmp.ScanSuccess = False
                        cmp.PrintedOff = False
                        cmp.ErrorPrint = False

                        If assetList IsNot Nothing AndAlso assetList.AssetList IsNot Nothing AndAlso assetList.AssetList.Count > 0 Then
                            For Each asset As AssetMaster In assetList.AssetList

                                ' The first asset matching job, assembly and component decides the
                                ' flags. A status other than "Stocked" sets both printed and
                                ' scanned, "Stocked" sets printed only, and the loop then stops.
                                If cmp.JobNbr = asset.JobNbr And cmp._Assembly = asset.Assembly And cmp.Component = asset.Component Then
                                    If Not asset.Status = "Stocked" Then
                                        cmp.PrintedOff = True
                                        cmp.ScanSuccess = True
                                        Exit For
                                    Else
                                        cmp.PrintedOff = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        cmp.EndEdit()
                        newComponents.Add(cmp)
                        tagSeq = tagSeq + 1
                    Next


                    ' Sorting happens before the grid merge, so rows enter the table in
                    ' printed-then-assembly order.
                    newComponents = SortComponentList(newComponents)
                    For Each cmp As dsComponentMstr.ComponentsMstrRow In newComponents

                        Dim existtag As Boolean = False
                        ' existtag becomes True when a row with the same job, assembly and
                        ' component is already in the grid, and only then is the row skipped.
                        ' Loading the same job twice therefore adds no row twice.
                        For iGrdRow As Integer = 0 To gvTags.RowCount - 1
                            Dim tagPtr As dsComponentMstr.ComponentsMstrRow = CType(CType(gvTags.GetRow(iGrdRow), DataRowView).Row, dsComponentMstr.ComponentsMstrRow)
                            If tagPtr.JobNbr = cmp.JobNbr And tagPtr._Assembly = cmp._Assembly And tagPtr.Component = cmp.Component Then
                                existtag = True
                            End If
                        Next
                        If Not existtag Then
                            _dsComponentMstr_Desktop.ComponentsMstr.AddComponentsMstrRow(cmp)
                            ' AcceptChanges after each add leaves the new row Unchanged, so the
                            ' table holds no pending additions.
                            _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()
                        End If
                    Next
                    ' _gvTags_printedOff is keyed by the grid's current row index and records
                    ' whether that row is already printed. Dictionary.Add throws on a key already
                    ' present, so _gvTags_printedOff must hold none of these indices when this
                    ' loop runs.
                    For iGrdRow As Integer = 0 To gvTags.RowCount - 1
                        Dim tagPtr As dsComponentMstr.ComponentsMstrRow = CType(CType(gvTags.GetRow(iGrdRow), DataRowView).Row, dsComponentMstr.ComponentsMstrRow)

                        If tagPtr.PrintedOff Then
                            _gvTags_printedOff.Add(iGrdRow, True)

                        Else
                            _gvTags_printedOff.Add(iGrdRow, False)
                        End If

                    Next

                    ' After a successful load, the reset button's caption switches to clearing
                    ' tags.
                    btnSearchReset.Text = "Clear Tags"
                End If
            End If
        Catch ex As Exception

            ' The message and full exception text are logged; the handler swallows the exception
            ' so the event source keeps running.
            AppLogger.LogMsg(LogLevel.Exception, "Exception:{0}", ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Sorts the list in place and returns the same instance. Unprinted rows come first, because
    ''' False compares below True. Within each group, rows are ordered by the number formed from the
    ''' digits of _Assembly. List.Sort is not stable, so rows with equal keys may change order.
    ''' </summary>
    Private Function SortComponentList(componentList As List(Of dsComponentMstr.ComponentsMstrRow)) As List(Of dsComponentMstr.ComponentsMstrRow)

        ' Sort the components by printed status, then by the numeric part of the 'Assembly' field
        componentList.Sort(Function(elementA, elementB)

                               ' Every digit anywhere in _Assembly is concatenated, so "12L" gives
                               ' 12 and "1A2" gives 12.
                               Dim intValue As String = ""
                               For Each ch As Char In elementA._Assembly
                                   If Char.IsDigit(ch) Then
                                       intValue += ch
                                   End If
                               Next

                               ' Convert the numeric string to integer
                               Dim assmNumA As Integer = 0
                               ' TryParse leaves 0 for a value with no digits or one too large for
                               ' Integer, so "X" sorts as 0, ahead of "3R" within the same printed
                               ' group.
                               Integer.TryParse(intValue, assmNumA)
                               intValue = ""
                               For Each ch As Char In elementB._Assembly
                                   If Char.IsDigit(ch) Then
                                       intValue += ch
                                   End If
                               Next

                               ' Convert the numeric string to integer
                               Dim assmNumB As Integer = 0
                               Integer.TryParse(intValue, assmNumB)

                               ' Compare based on the numeric part
                               Dim stts = elementA.PrintedOff.CompareTo(elementB.PrintedOff)
                               ' The assembly number is compared only when both rows share the
                               ' same PrintedOff value.
                               If stts = 0 Then
                                   stts = assmNumA.CompareTo(assmNumB)
                               End If
                               Return stts

                           End Function)
        Return componentList
    End Function
    ''' <summary>
    ''' Adds a decoded tag observation to the visible-tag table unless a row with the same job,
    ''' assembly and component is already shown. Exceptions are logged.
    ''' </summary>
    Private Sub OnVisibilityTagReceived(visibility As Observation)
        Try

            If Me.InvokeRequired Then
                Me.BeginInvoke(New VisibilityMonitorDelegate(AddressOf OnVisibilityTagReceived), visibility)
            Else

                Dim GetTagtype As String = ""

                ' if tag is already in gvVisible then do nothing with it 
                Dim publishTag = DorreLio128.TryConvertTagHexToDorreLio128(visibility.EPCData)

                ' Every visible row is checked with no early exit; a match leaves existtag True
                ' and skips the add.
                Dim existtag = False
                For iGrdRow As Integer = 0 To gvVisibTags.RowCount - 1
                    Dim tagPtr As dsTagData.TagDataRow = CType(CType(gvVisibTags.GetRow(iGrdRow), DataRowView).Row, dsTagData.TagDataRow)
                    If tagPtr.JobNbr = publishTag.JobNbr And tagPtr._Assembly = publishTag.AssemblyPrefix & publishTag.AssemblySuffix And tagPtr.Component = publishTag.Component Then
                        existtag = True
                    End If
                Next
                If existtag = False Then
                    ' This is the reverse of the suffix mapping in OnComponentsReceived. Any other
                    ' numeric type is shown as its digits.
                    If publishTag.TagType = 1 Then
                        GetTagtype = "L"
                    ElseIf publishTag.TagType = 2 Then
                        GetTagtype = "F"
                    ElseIf publishTag.TagType = 3 Then
                        GetTagtype = "R"
                    ElseIf publishTag.TagType = 15 Then
                        GetTagtype = "Unknown"
                    Else
                        GetTagtype = publishTag.TagType.ToString()
                    End If

                    Dim newTag As dsTagData.TagDataRow = _tagDataSet.TagData.NewTagDataRow()
                    ' The row id is the decoded tag's hex string.
                    newTag._Id = publishTag.GetHexString()
                    newTag.JobNbr = publishTag.JobNbr
                    newTag._Assembly = publishTag.AssemblyPrefix.ToString() & publishTag.AssemblySuffix
                    newTag.Component = publishTag.Component
                    newTag.Type = GetTagtype
                    ' Height is whole inches plus 32nds divided by 32, rounded to four places with
                    ' ties going to even. 30 in and 6/32 gives 30.1875 unchanged, while 5/32
                    ' (0.15625) becomes 0.1562.
                    newTag.Height = CDec(publishTag.HeightIN + publishTag.Height32nd / 32.0)
                    newTag.Height = Math.Round(newTag.Height, 4)
                    newTag.Width = CDec(publishTag.WidthIN + publishTag.Width32nd / 32.0)
                    newTag.Width = Math.Round(newTag.Width, 4)
                    newTag.EndEdit()
                    _tagDataSet.TagData.AddTagDataRow(newTag)
                    _tagDataSet.TagData.AcceptChanges()
                    gvTags.MoveLast()
                    ' The label's Tag holds the format string, filled with the visible row count.
                    ' The label is then re-centred horizontally on the form.
                    lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), gvVisibTags.RowCount)
                    lblTagCount.Left = CInt((Me.Width / 2) - (lblTagCount.Width / 2))
                End If
                gvTags.RefreshData()
            End If
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Exception, "Exception:{0}", ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Sets ScanSuccess on the first tag row whose job, assembly and component match the applied
    ''' label's EPC. If nothing matches, no row changes.
    ''' </summary>
    Private Sub OnLabelApplied(lbl As LabelApplied)
        Try

            If Me.InvokeRequired Then
                Me.BeginInvoke(New LabelAppliedDelegate(AddressOf OnLabelApplied), lbl)
            Else
                Dim publishLabel = DorreLio128.TryConvertTagHexToDorreLio128(lbl.RFIDEPC)
                For iGrdRow As Integer = 0 To gvTags.RowCount - 1
                    Dim row As DataRowView = CType(gvTags.GetRow(iGrdRow), DataRowView)
                    Dim tagPtr As dsComponentMstr.ComponentsMstrRow = CType(row.Row, dsComponentMstr.ComponentsMstrRow)
                    If tagPtr.JobNbr = publishLabel.JobNbr And tagPtr._Assembly = publishLabel.AssemblyPrefix & publishLabel.AssemblySuffix And tagPtr.Component = publishLabel.Component Then
                        tagPtr.ScanSuccess = True
                        ' The edit is closed and committed at once, and the loop stops at the
                        ' first match.
                        row.EndEdit()
                        _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()

                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Exception, "Exception:{0}", ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Builds the Zebra configuration from the configured printer IP address. All four event
    ''' handlers are attached before Start, so events raised during start-up reach this form.
    ''' Failures are logged.
    ''' </summary>
    Private Sub StartPrintControl()
        Try


            '----------------------------------------------------------------------------------
            '  Get tag printer configuration and create the tag printer control object.
            '----------------------------------------------------------------------------------
            Dim printerConfig As ZebraConfig = New ZebraConfig(App.Configuration.PrinterIPAddress, False)

            mPrintControl = New PrinterControl(printerConfig)
            AddHandler mPrintControl.ConnectionStatusChanged, New PrinterControl.ConnectionStatusChangedDelegate(AddressOf OnPrinterConnectionChange)
            AddHandler mPrintControl.LabelPrinted, New PrinterControl.LabelPrintedDelegate(AddressOf OnLabelPrinted)
            AddHandler mPrintControl.PrintQueueEmpty, New PrinterControl.PrintQueueEmptyDelegate(AddressOf OnPrinterQueueEmpty)
            AddHandler mPrintControl.StateChange, New PrinterControl.StateChangeDelegate(AddressOf OnPrinterStateChange)

            mPrintControl.Start()
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "{0} Error starting the Printer Control! {1}", Me.Text, ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Returns at once when no control exists. Detaching, shutting down and clearing the field run
    ''' in that order, so no handler fires on a control being discarded.
    ''' </summary>
    Private Sub StopPrintControl()
        Try


            '----------------------------------------------------------------------------------
            '  Unsubscribe from PrintControl events and shut down the control.
            '----------------------------------------------------------------------------------
            If mPrintControl Is Nothing Then Exit Sub
            ' RemoveHandler with a new delegate still detaches, because delegates of the same
            ' method and target compare equal.
            RemoveHandler mPrintControl.ConnectionStatusChanged, New PrinterControl.ConnectionStatusChangedDelegate(AddressOf OnPrinterConnectionChange)
            RemoveHandler mPrintControl.LabelPrinted, New PrinterControl.LabelPrintedDelegate(AddressOf OnLabelPrinted)
            RemoveHandler mPrintControl.PrintQueueEmpty, New PrinterControl.PrintQueueEmptyDelegate(AddressOf OnPrinterQueueEmpty)
            RemoveHandler mPrintControl.StateChange, New PrinterControl.StateChangeDelegate(AddressOf OnPrinterStateChange)

            ' After ShutdownWithWait(2000), the loop polls WaitForShutdown(2500) with 500 ms
            ' pauses, blocking the calling thread until it reports True. Shutdown is then forced
            ' if the control still runs.
            If mPrintControl IsNot Nothing Then mPrintControl.ShutdownWithWait(2000)
            While mPrintControl IsNot Nothing AndAlso Not mPrintControl.WaitForShutdown(2500)
                Thread.Sleep(500)
            End While
            If mPrintControl IsNot Nothing AndAlso mPrintControl.IsRunning Then mPrintControl.Shutdown()
            mPrintControl = Nothing
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "{0} Error stopping the Printer Control! {1}", Me.Text, ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Marshals the connection change to the UI thread and redraws the status label from the
    ''' control's current state.
    ''' </summary>
    Private Sub OnPrinterConnectionChange(printerCtrl As PrinterControl, bConnected As Boolean)
        If Me.InvokeRequired Then
            BeginInvoke(New PrinterControl.ConnectionStatusChangedDelegate(AddressOf OnPrinterConnectionChange), printerCtrl, bConnected)
        Else

            UpdatePrinterStatusText()
        End If
    End Sub
    ''' <summary>
    ''' Marshals state changes to the UI thread before touching the label.
    ''' </summary>
    Private Sub OnPrinterStateChange(printerCtrl As PrinterControl, printerState As PrinterControl.CtrlState)
        Try
            If Me.InvokeRequired Then
                BeginInvoke(New PrinterControl.StateChangeDelegate(AddressOf OnPrinterStateChange), printerCtrl, printerState)
            Else
                UpdateCtrlStateText(printerState)
            End If
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Exception, "Printer state change exception:{0}", ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Maps each control state to label text and colours. Stopped, Faulted and unlisted states show
    ''' red, Idle shows lime green, Printing shows green, and Initializing shows yellow. The same
    ''' label is also written by UpdatePrinterStatusText, so the latest event wins.
    ''' </summary>
    Private Sub UpdateCtrlStateText(printerState As PrinterControl.CtrlState)
        Try

            Dim stateDesc As String = "Initializing"
            Dim forecolor As Color = Color.Black
            Dim backcolor As Color = Color.Yellow

            Select Case printerState
                Case PrinterControl.CtrlState.Initializing
                    stateDesc = "Initializing"
                    forecolor = Color.Black
                    backcolor = Color.Yellow
                Case PrinterControl.CtrlState.Stopped
                    stateDesc = "Stopped"
                    forecolor = Color.Black
                    backcolor = Color.Red
                Case PrinterControl.CtrlState.Faulted
                    stateDesc = "Faulted"
                    forecolor = Color.Black
                    backcolor = Color.Red
                Case PrinterControl.CtrlState.Idle
                    stateDesc = "Idle"
                    forecolor = Color.Black
                    backcolor = Color.LimeGreen
                Case PrinterControl.CtrlState.PrintingLabel
                    stateDesc = "Printing"
                    forecolor = Color.Black
                    backcolor = Color.Green
                Case Else
                    stateDesc = "Unknown"
                    forecolor = Color.Black
                    backcolor = Color.Red
            End Select

            lblPrinterStatus.Text = "Printer state: " & stateDesc
            lblPrinterStatus.ForeColor = forecolor
            lblPrinterStatus.BackColor = backcolor
        Catch ex As Exception

            AppLogger.LogMsg(LogLevel.Error, "{0} Update CtrlStateText error occurred! {1}", Me.Text, ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' While the printer reports connected and _core is still Nothing, each call passes the printer
    ''' serial number to StationData_CoreConnect. That repeats on later updates until _core is set.
    ''' </summary>
    Private Sub UpdatePrinterStatusText()
        Try


            Dim bConnected As Boolean = False
            If mPrintControl IsNot Nothing Then
                bConnected = mPrintControl.IsConnected
                If mPrintControl.IsConnected And _core Is Nothing Then

                    StationData_CoreConnect(mPrintControl.PrinterSerialNbr)
                End If
            End If

            ' Green means connected and red means disconnected, or that no control exists.
            lblPrinterStatus.Text = String.Format("Printer: {0}", If(bConnected, "Connected", "Disconnected"))
            lblPrinterStatus.ForeColor = Color.Black
            lblPrinterStatus.BackColor = If(bConnected, Color.LimeGreen, Color.Red)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0} Update PrinterStatusText error occurred! {1}", Me.Text, ex.Message & vbCrLf & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Subscribed in StartPrintControl; its empty body means an emptied print queue has no effect
    ''' on the form.
    ''' </summary>
    Private Sub OnPrinterQueueEmpty(printerCtrl As PrinterControl)

    End Sub
#End Region
End Class
