' Prints RFID UID labels for the rows selected in the gvTags grid, one label at a time. The button
' handler asks the user to confirm, stores the selected row indices in CheckedRowsInfo and calls
' PrintTag for the first one. PrintTag finds the matching job component, builds a tag and sends
' one label format to the printer. OnLabelPrinted then logs a UIDPrinted observation, replaces the
' printed row with a fresh copy at the end of the table, shifts the queued indices and calls
' PrintTag for the next one. A row that fails is flagged with ErrorPrint and counted in
' ErrorsFound before the batch moves on, and SetControls clears the selection and shows any
' errors.
Imports RenleTro
Imports RenleTro.Logger
Imports RenleTro.DorreLio.Core
Imports RenleTro.RFID.EPCglobal.TDS
Imports RenleTro.Windows.Forms
Imports RenleTro.Zebra.BarcodeEngine
Imports CabineTRACK.DorreLio.TagStructure

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared when tag creation fails or the queue runs out. A label sent afterwards does not
    ''' raise the "no label sent" error in PrintTag.
    ''' </summary>
    Private ContinuePrinting As Boolean
    ''' <summary>
    ''' The grid row of the label in flight. OnLabelPrinted copies, deletes or flags this row.
    ''' </summary>
    Private FromIndex As Integer
    ''' <summary>
    ''' The queue of grid row indices still to print. The head is always the row being printed. It
    ''' is removed only after that row's print result, or its failure, has been handled.
    ''' </summary>
    Private CheckedRowsInfo As List(Of Integer)
    ''' <summary>
    ''' The error count for the current batch. It is reset by the button and shown by SetControls.
    ''' </summary>
    Private ErrorsFound As Integer
    ''' <summary>
    ''' Makes SetControls show the error box only once per batch.
    ''' </summary>
    Private bErrorMsg As Boolean

    'Required by the Windows Form Designer

    Private Sub OnLabelPrinted(printer As PrinterControl, fromRfid As Boolean, fromErt As String)
        ' The printer callback can arrive on another thread. BeginInvoke posts the same call back
        ' to the form's UI thread before any grid or table is touched.
        If InvokeRequired Then
            BeginInvoke(New PrinterControl.LabelPrintedDelegate(AddressOf OnLabelPrinted), New Object() {printer, fromRfid, fromErt})
        Else
            Try
                ' The observation carries the current tag's EPC conversion, the station name and
                ' the filter value, and its type is UIDPrinted.
                Dim xObs As New Observation(Now,
                                            DorreLio128.TryConvertTagHexToEPCEncoding("30%lhpFr-" & currentDorreLioTag.GetHexString),
                                            "", 1, 0L, App.Configuration.StationName,
                                            "Printed Label",
                                            Observation.ObservationType.UIDPrinted,
                                            1, currentDorreLioTag.FilterValue, 0.0, "", "")

                xObs.TagType = currentDorreLioTag.TagType
                Dim wasSent As Boolean = _core.LogObservation(xObs)

                ' When the observation was sent, the printed row is replaced by a copy at the end
                ' of the table and removed from its old position.
                If wasSent Then
                    ' Deleting the row at FromIndex moves every later row up by one, so each
                    ' queued index is lowered to match. For example, the queue {2,5,7} printing
                    ' row 2 becomes {1,4,6}, RemoveAt(0) leaves {4,6}, and row 4 is the old row 5.
                    For i As Integer = 0 To CheckedRowsInfo.Count - 1
                        CheckedRowsInfo(i) -= 1
                    Next

                    Dim copyRow As dsComponentMstr.ComponentsMstrRow = _dsComponentMstr_Desktop.ComponentsMstr.NewComponentsMstrRow
                    Dim printedRow As dsComponentMstr.ComponentsMstrRow = DirectCast(gvTags.GetRow(FromIndex).Row, dsComponentMstr.ComponentsMstrRow)
                    ' Cloning the ItemArray copies every column value into the new row before its
                    ' id and flags are reset.
                    copyRow.ItemArray = DirectCast(printedRow.ItemArray.Clone, Object())
                    ' The copy takes the next id. For example, tagSeq 120 gives _Id "121" and
                    ' leaves tagSeq at 121.
                    copyRow._Id = (tagSeq + 1).ToString
                    copyRow.ScanSuccess = False
                    copyRow.ErrorPrint = False
                    tagSeq += 1
                    _dsComponentMstr_Desktop.ComponentsMstr.AddComponentsMstrRow(copyRow)
                    _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()

                    ' Marks the last grid row, where the appended copy is taken to appear, as
                    ' printed and selected.
                    _gvTags_printedOff(gvTags.RowCount - 1) = True
                    gvTags.SetRowCellValue(gvTags.RowCount - 1, "img", My.Resources.apply_32x32)
                    gvTags.SetRowCellValue(gvTags.RowCount - 1, "Select", True)

                    'Remove the row that was not incrementing
                    gvTags.DeleteRow(FromIndex)
                    ' Row indices shift after the delete, so the printed-off map is rebuilt from
                    ' the Select column instead of being adjusted.
                    _gvTags_printedOff.Clear()
                    For i As Integer = 0 To gvTags.RowCount - 1
                        If gvTags.GetRowCellValue(i, "Select") = True Then
                            _gvTags_printedOff.Add(i, True)
                            gvTags.SetRowCellValue(i, "img", My.Resources.apply_32x32)
                        Else
                            _gvTags_printedOff.Add(i, False)
                        End If
                    Next
                    _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()

                Else
                    ' The log failed, so the row is kept and only flagged with ErrorPrint for the
                    ' error count.
                    Dim r As DataRowView = DirectCast(gvTags.GetRow(FromIndex), DataRowView)
                    Dim RowR As dsComponentMstr.ComponentsMstrRow = DirectCast(r.Row, dsComponentMstr.ComponentsMstrRow)
                    If r IsNot Nothing AndAlso RowR IsNot Nothing Then
                        RowR.ErrorPrint = True
                        r.EndEdit()
                        _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()
                        ErrorsFound += 1
                    End If

                End If
                ' Moves the grid focus back to the first row after each label.
                gvTags.MoveFirst()
                AppLogger.LogMsg(LogLevel.Info, "CoreSocketObserveTCPClient1.LogObservation CommandCode: {0}, FromRFID: {1}, FromERT: {2}",
                                 "UIDPrinted",
                                 fromRfid.ToString,
                                 fromErt)
                ' Advances the queue. Calling PrintTag here keeps only one label outstanding and
                ' waits for this callback before the next one is sent.
                If CheckedRowsInfo.Count > 0 Then
                    CheckedRowsInfo.RemoveAt(0)                        'Index of item just sent to print
                    If CheckedRowsInfo.Count > 0 Then
                        PrintTag(CheckedRowsInfo.Item(0))
                    Else
                        ContinuePrinting = False
                    End If
                Else
                    ContinuePrinting = False
                End If
                SetControls()

            Catch ex As Exception
                ' Any failure while handling the result flags the row at FromIndex and advances
                ' the queue the same way as a failed log. The inner catch ignores errors from that
                ' recovery.
                AppLogger.LogMsg(LogLevel.Exception, "FrmMain.OnLabelPrinted in {0}: {1}", Me.Text, ex.Message & vbTab & ex.ToString)
                Try
                    Dim r As DataRowView = DirectCast(gvTags.GetRow(FromIndex), DataRowView)
                    Dim RowR As dsComponentMstr.ComponentsMstrRow = DirectCast(r.Row, dsComponentMstr.ComponentsMstrRow)
                    If r IsNot Nothing AndAlso RowR IsNot Nothing Then
                        RowR.ErrorPrint = True
                        r.EndEdit()
                        _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()
                        ErrorsFound += 1
                        If CheckedRowsInfo.Count > 0 Then
                            CheckedRowsInfo.RemoveAt(0)                        'Index of item just sent to print
                            If CheckedRowsInfo.Count > 0 Then
                                PrintTag(CheckedRowsInfo.Item(0))
                            Else
                                ContinuePrinting = False
                            End If
                        Else
                            ContinuePrinting = False
                        End If
                        SetControls()
                    End If
                Catch ex2 As Exception

                End Try
            End Try
        End If
    End Sub

    Private Sub btnSendToPrinter_Click(sender As Object, e As EventArgs) Handles btnSendToPrinter.Click
        Try
            ' Resets the per-batch error state so that SetControls can report again.
            ErrorsFound = 0
            bErrorMsg = False
            ' GetSelectedRows returns grid row indices, which later become the print queue in that
            ' order.
            CheckedRowsInfo = gvTags.GetSelectedRows.ToList

            If CheckedRowsInfo.Count > 0 Then

                ' Asks only once, at the first selected row whose Select cell is True, with the
                ' wording set by how many rows are selected. If no selected row has Select set,
                ' printing starts without a prompt.
                For Each rowIdx As Integer In CheckedRowsInfo
                    If gvTags.GetRowCellValue(rowIdx, "Select") Then
                        If CheckedRowsInfo.Count > 1 Then
                            If BigMessageBox.Show("Do you want to print the uid tag and labels for each of the selected rows now?", "Information Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                        Else
                            If BigMessageBox.Show("Do you want to print the uid tag and labels now?", "Information Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                        End If
                        Exit For
                    End If
                Next

                ' Starts the chain. Later rows are printed from OnLabelPrinted or from the catch
                ' blocks.
                ContinuePrinting = True
                PrintTag(CheckedRowsInfo.Item(0))
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Exception, "FrmMain.btnSendToPrinter_Click in {0}: {1}", Me.Text, ex.Message & vbTab & ex.ToString)
        End Try
    End Sub

    Private Sub PrintTag(ByVal iRowIndex As Integer)
        Try
            ' Import Data From Component Table
            Dim ComponentMstrR As dsComponentMstr.ComponentsMstrRow = DirectCast(DirectCast(gvTags.GetRow(iRowIndex), DataRowView).Row, dsComponentMstr.ComponentsMstrRow)
            Dim LabelSent As Boolean = False

            'Find Line with 3 Info's and Print Labels for each line containing Component.
            If jobComponents.Count > 0 Then
                For Each myComponent As ComponentMstr2 In jobComponents
                    ' A component matches when its job number, assembly number, last character of
                    ' the assembly barcode and assembly number again, joined together, equal the
                    ' row's job number, assembly and component joined together. An empty
                    ' AssblyBarCode makes Substring throw, which sends the row to the catch.
                    If myComponent.JobNbr & myComponent.AssblyNum & myComponent.AssblyBarCode.Substring(myComponent.AssblyBarCode.Length - 1) & myComponent.AssblyNum =
                       ComponentMstrR.JobNbr & ComponentMstrR._Assembly & ComponentMstrR.Component Then
                        'for each matched assembly barcode, create a print tag
                        If CreateDorreLio128Tag(myComponent) Then
                            ' If there is no tag or the printer is not connected, nothing is sent
                            ' and the loop tries the next component. When no component succeeds,
                            ' the throw below flags the row.
                            If currentDorreLioTag IsNot Nothing And mPrintControl.IsConnected Then
                                ' Records the row so that OnLabelPrinted acts on the same row when
                                ' this label's result arrives.
                                FromIndex = iRowIndex
                                SetPrinter(myComponent.Type) 'CompInfo
                                Dim EpcFormat As String = "30%" & currentDorreLioTag.GetHexString
                                ' Whole inches plus 32nds, kept to at most four decimals. For
                                ' example, 30 and 5/32 gives 30.15625, which is cut to 30.1562. 30
                                ' and 0/32 gives "30", which becomes "30.0".
                                Dim HeightInches As String = (currentDorreLioTag.HeightIN + (currentDorreLioTag.Height32nd / 32)).ToString
                                If Not HeightInches.Contains(".") Then HeightInches &= ".0"
                                If HeightInches.Substring(HeightInches.IndexOf(".")).Length > 4 Then
                                    HeightInches = HeightInches.Substring(0, HeightInches.IndexOf(".") + 5)
                                End If
                                ' The thickness is formatted the same way from the width fields.
                                Dim ThicknessInches As String = (currentDorreLioTag.WidthIN + (currentDorreLioTag.Width32nd / 32)).ToString
                                If Not ThicknessInches.Contains(".") Then ThicknessInches &= ".0"
                                If ThicknessInches.Substring(ThicknessInches.IndexOf(".")).Length > 4 Then
                                    ThicknessInches = ThicknessInches.Substring(0, ThicknessInches.IndexOf(".") + 5)
                                End If

                                ' "Not Assigned" is printed as blank. This changes the jobComponents
                                ' entry for later labels too.
                                If myComponent.ColorDesc = "Not Assigned" Then myComponent.ColorDesc = ""
                                If myComponent.StyleDesc = "Not Assigned" Then myComponent.StyleDesc = ""
                                ' The sixth argument is left blank, and the EPC string goes last.
                                Dim Lines As String = PrinterLabel.BuildLabelFormat(myComponent.JobName,
                                                                                    myComponent.AssblyNum,
                                                                                    myComponent.ColorDesc,
                                                                                    myComponent.StyleDesc,
                                                                                    myComponent.RoomName,
                                                                                    "",
                                                                                    EpcFormat)
                                AppLogger.LogMsg(LogLevel.Info, "printer1.SendLabelFormat {0}", Lines)
                                mPrintControl.SendLabelFormat(Lines)
                                LabelSent = True

                                ' Only the first matching component that builds a tag is printed
                                ' for a row.
                                Exit For
                            End If
                        Else
                            ' ContinuePrinting is cleared here, so the throw below is skipped.
                            ' This row is not flagged, and the batch stops unless a later
                            ' component still sends a label.
                            BigMessageBox.Show("There is no valid SADERFID connection", "Connection Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            ContinuePrinting = False
                        End If
                    End If
                Next
            End If
            ' No matching component or no connected printer: no print event will follow, so the
            ' row is flagged below and the batch moves on.
            If Not LabelSent AndAlso ContinuePrinting Then Throw New InvalidOperationException("No label was sent for row " & iRowIndex)
        Catch ex As Exception
            ' A row that failed here gets no printer callback. Its recovery therefore calls
            ' PrintTag directly.
            AppLogger.LogMsg(LogLevel.Exception, "FrmMain.PrintTag in {0}: {1}", Me.Text, ex.Message & vbTab & ex.ToString)
            Try
                ' This works the same way as the catch in OnLabelPrinted. It flags the
                ' row, counts the error and moves on to the next index.
                Dim r As DataRowView = DirectCast(gvTags.GetRow(iRowIndex), DataRowView)
                Dim RowR As dsComponentMstr.ComponentsMstrRow = DirectCast(r.Row, dsComponentMstr.ComponentsMstrRow)
                If r IsNot Nothing AndAlso RowR IsNot Nothing Then
                    RowR.ErrorPrint = True
                    r.EndEdit()
                    _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()
                    ErrorsFound += 1
                    If CheckedRowsInfo.Count > 0 Then
                        CheckedRowsInfo.RemoveAt(0)                        'Index of item just sent to print
                        If CheckedRowsInfo.Count > 0 Then
                            ' Each consecutive failing row goes one call deeper. A run of
                            ' unmatched rows is worked through without waiting for the printer.
                            PrintTag(CheckedRowsInfo.Item(0))
                        Else
                            ContinuePrinting = False
                        End If
                    Else
                        ContinuePrinting = False
                    End If
                    SetControls()
                End If
            Catch ex2 As Exception

            End Try
        End Try

    End Sub

    'Every component type prints with the same printer setup; the type is only logged.
    Private Sub SetPrinter(ByVal componentType As String)
        AppLogger.LogMsg(LogLevel.Verbose, "SetPrinter: component type {0}", componentType)
    End Sub

    Private Sub SetControls()
        ' The selection is copied first because unselecting rows changes what GetSelectedRows
        ' would return.
        Dim CheckedRows() As Integer = gvTags.GetSelectedRows
        For i As Integer = 0 To gvTags.SelectedRowsCount - 1
            gvTags.UnselectRow(CheckedRows(i))
        Next
        ' SetControls runs after every row, so the box appears at the first error with the count
        ' so far. For example, an error at row 3 of 5 shows [1], and later errors in that batch do
        ' not show again.
        If ErrorsFound > 0 And Not bErrorMsg Then
            bErrorMsg = True
            BigMessageBox.Show(String.Format("Please verify [{0}] rows returned selection errors, and fix the issues then print the errors again.", ErrorsFound), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in the Finally block so that the base form is disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
