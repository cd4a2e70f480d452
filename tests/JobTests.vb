Imports RenleTro.Utility

''' <summary>
''' One test a job, through FrmMain started as the program starts it.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class JobTests

    ''' <summary>
    ''' Tests that start a second form replace this field, so TearDown stops whichever form is
    ''' current; StopMain also stops the printer and CORE connection that closing the form leaves
    ''' running.
    ''' </summary>
    Private frm As FrmMain

    <SetUp>
    Public Sub StartForm()
        For Each f In {"printer-spool.txt", "TestCore.observations.txt"}
            IO.File.Delete(Path.Combine(Dir, f))
        Next
        ' StartMain reapplies UseSettings, so settings a previous test changed are put back before
        ' the form is built.
        frm = StartMain()
    End Sub

    <TearDown>
    Public Sub StopForm()
        ' StopMain closes the form only if it is not yet disposed, so it also serves tests that
        ' closed it through Exit.
        StopMain(frm)
    End Sub

    Private Function Spool() As String
        Dim p As String = Path.Combine(Dir, "printer-spool.txt")
        ' Empty when nothing was spooled, so the regex helpers find no matches instead of
        ' throwing.
        Return If(IO.File.Exists(p), IO.File.ReadAllText(p), "")
    End Function

    Private Function PrintedHex() As List(Of String)
        Return Text.RegularExpressions.Regex.Matches(Spool(), "\^RFW,H\^FD30%([0-9A-F]{32})").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    <Test>
    Public Sub StartShowsStationAndWritesLog()
        Assert.That(frm.Text, [Is].EqualTo("Label Printing"))
        Assert.That(frm.lblStationName.Text, [Is].EqualTo("TEST STATION A"))
        ' app.log is appended to and never deleted by SetUp, so this text may come from an earlier
        ' test's start.
        Assert.That(IO.File.ReadAllText(Path.Combine(Dir, "app.log")), Does.Contain("Trying to connect to CORE EndPoint"))
    End Sub

    <Test>
    Public Sub DevicesConnectAndCoreAuthenticates()
        Assert.That(frm.lblCoreStatus.Text, [Is].EqualTo("Core: Connected"))
        Assert.That(frm.lblCoreStatus.BackColor, [Is].EqualTo(Color.LimeGreen))
        Assert.That(frm.lblPrinterStatus.BackColor, [Is].EqualTo(Color.LimeGreen))
        Assert.That(GetPrivate(frm, "_bce"), [Is].Not.Null)
        ' The first form is stopped before the second starts; TearDown then stops the second.
        StopMain(frm)
        ' A printer serial that the CORE does not know: red Disconnected.
        Dim other As String = Path.Combine(Dir, "OtherStation.xml")
        IO.File.WriteAllText(other, "<CoreData><Station Serial=""OTHER-9"" Name=""ELSEWHERE"" /></CoreData>")
        frm = StartMain(other)
        Assert.That(frm.lblCoreStatus.Text, [Is].EqualTo("Core: Disconnected"))
        Assert.That(frm.lblCoreStatus.BackColor, [Is].EqualTo(Color.Red))
    End Sub

    <Test>
    Public Sub SearchFillsGridUnprintedFirstAndResetEmptiesIt()
        Search(frm, "31001-A5")
        Assert.That(Pump(Function() frm.gvTags.RowCount = 5), [Is].True)
        ' Rows 3 and 4, one already scanned and one printed off, are expected after the three
        ' unprinted rows.
        Assert.That(Cells(frm, "_Assembly"), [Is].EqualTo({"4R", "7F", "30L", "1L", "2F"}))
        Assert.That(Cell(frm, 0, "Type"), [Is].EqualTo("Cold Seal"))
        Assert.That(Cell(frm, 2, "Type"), [Is].EqualTo("Mylar"))
        Assert.That(frm.gvTags.GetRowCellValue(3, "ScanSuccess"), [Is].True)
        Assert.That(frm.gvTags.GetRowCellValue(4, "PrintedOff"), [Is].True)
        Assert.That(frm.gvTags.GetRowCellValue(4, "ScanSuccess"), [Is].False)
        Assert.That(frm.btnSearchReset.Text, [Is].EqualTo("Clear Tags"))
        ' While the grid has rows the button reads Clear Tags and clears both the grid and the
        ' order number.
        frm.btnSearchReset.PerformClick()
        Assert.That(frm.gvTags.RowCount, [Is].EqualTo(0))
        Assert.That(frm.txtJobNum.Text, [Is].Empty)
        ' A job with no records says so.
        Dim text As String = ""
        Dim msg = Answer("Search Button Click", Sub(f)
                                                    text = AllText(f)
                                                    Click(f, "btnOK")
                                                End Sub)
        frm.txtJobNum.Text = "99999-1"
        ' With an order number typed and the grid empty, the same button searches.
        frm.btnSearchReset.PerformClick()
        ' Stopping the timer keeps it from answering later boxes; a count of one means a single
        ' box with this caption appeared.
        msg.Stop()
        Assert.That(msg.Count, [Is].EqualTo(1))
        Assert.That(text, Does.Contain("Data NOT Found - No Records"))
        Assert.That(frm.gvTags.RowCount, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ScannedJobFillsOrderAndSearches()
        AppendLine("scanner.txt", "31001-A5")
        Assert.That(Pump(Function() frm.gvTags.RowCount = 5), [Is].True)
        Assert.That(frm.txtJobNum.Text, [Is].EqualTo("31001-A5"))
    End Sub

    <Test>
    Public Sub SelectAllAndUnselectAll()
        LoadJob(frm)
        frm.btnSelectAll.PerformClick()
        Assert.That(frm.gvTags.SelectedRowsCount, [Is].EqualTo(5))
        Assert.That(frm.btnSelectAll.Text, [Is].EqualTo("Unselect All"))
        Assert.That(frm.btnSendToPrinter.Enabled, [Is].True)
        frm.btnSelectAll.PerformClick()
        Assert.That(frm.gvTags.SelectedRowsCount, [Is].EqualTo(0))
        Assert.That(frm.btnSelectAll.Text, [Is].EqualTo("Select All"))
    End Sub

    <Test>
    Public Sub PrintSelectedRowsInOrderAndLogThem()
        LoadJob(frm)
        ' Ids before printing; every row is expected to get a new _Id, which the wait and the
        ' Intersect check below rely on.
        Dim ids = Cells(frm, "_Id")
        frm.btnSelectAll.PerformClick()
        frm.btnSendToPrinter.PerformClick()
        Dim obs As String = Path.Combine(Dir, "TestCore.observations.txt")
        Assert.That(Pump(Function() IO.File.Exists(obs) AndAlso IO.File.ReadAllLines(obs).Length = 5), [Is].True)
        ' Waits until the last row's _Id is new, a sign the grid was reloaded after printing.
        Pump(Function() Not ids.Contains(Cell(frm, 4, "_Id")))
        Dim assys = Text.RegularExpressions.Regex.Matches(Spool(), "ASSY (\d+)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).ToArray()
        ' Labels are spooled in grid order, including the rows already scanned or printed off; the
        ' letter after each assembly number is not in the ASSY text.
        Assert.That(assys, [Is].EqualTo({"4", "7", "30", "1", "2"}))
        Assert.That(IO.File.ReadAllLines(obs).All(Function(l) l.Contains("UIDPrinted")), [Is].True)
        Assert.That(Cells(frm, "_Assembly"), [Is].EqualTo({"4R", "7F", "30L", "1L", "2F"}))
        Assert.That(Cells(frm, "_Id").Intersect(ids), [Is].Empty)
        ' With the printer gone, each row is flagged and the batch ends with one message.
        Dim printer As RenleTro.DorreLio.Core.PrinterControl = GetPrivate(frm, "mPrintControl")
        ' Shutdown only asks the worker to stop; waiting for IsConnected to turn False lets it
        ' leave its loop before the next batch.
        printer.Shutdown()
        Assert.That(Pump(Function() Not printer.IsConnected), [Is].True)
        ' Five failing rows are expected to give one Error Message box, every row's ErrorPrint set
        ' and ContinuePrinting False.
        Dim msg = Answer("Error Message", Sub(f) Click(f, "btnOK"))
        frm.btnSelectAll.PerformClick()
        frm.btnSendToPrinter.PerformClick()
        msg.Stop()
        Assert.That(msg.Count, [Is].EqualTo(1))
        Assert.That(Enumerable.Range(0, 5).All(Function(i) CBool(frm.gvTags.GetRowCellValue(i, "ErrorPrint"))), [Is].True)
        Assert.That(GetPrivate(frm, "ContinuePrinting"), [Is].False)
    End Sub

    <Test>
    Public Sub LabelAppliedMarksRowScanned()
        LoadJob(frm)
        frm.btnSelectAll.PerformClick()
        ' Only row 0, assembly 4R, stays selected, so one label is printed.
        frm.gvTags.UnselectRow(1) : frm.gvTags.UnselectRow(2) : frm.gvTags.UnselectRow(3) : frm.gvTags.UnselectRow(4)
        frm.btnSendToPrinter.PerformClick()
        Assert.That(Pump(Function() PrintedHex().Count = 1), [Is].True)
        ' Gives the form time to mark the row if printing alone did; the next assertion shows it
        ' does not.
        Wait(300)
        ' Looked up by assembly because printing may reload and reorder the grid.
        Dim row As Integer = Array.IndexOf(Cells(frm, "_Assembly"), "4R")
        Assert.That(frm.gvTags.GetRowCellValue(row, "ScanSuccess"), [Is].False)
        AppendLine("TestCore.input.txt", "APPLIED " & PrintedHex()(0))
        Assert.That(Pump(Function() CBool(frm.gvTags.GetRowCellValue(row, "ScanSuccess"))), [Is].True)
    End Sub

    <Test>
    Public Sub RowColoursFollowStatus()
        LoadJob(frm)
        ' Lets the grid paint before RowColor draws it to a bitmap and samples a pixel three
        ' pixels inside the right edge of the job name cell.
        Wait(200)
        Assert.That(RowColor(frm, 3).ToArgb(), [Is].EqualTo(Color.LightGreen.ToArgb()))
        Assert.That(RowColor(frm, 4).ToArgb(), [Is].EqualTo(Color.Yellow.ToArgb()))
        frm.btnSelectAll.PerformClick()
        Assert.That(RowColor(frm, 3).ToArgb(), [Is].EqualTo(Color.Green.ToArgb()))
        Assert.That(RowColor(frm, 4).ToArgb(), [Is].EqualTo(Color.DarkGoldenrod.ToArgb()))
        ' "Printed Off", with a space, is an image column, unlike the Boolean PrintedOff field
        ' read in the search test.
        Assert.That(frm.gvTags.GetRowCellValue(0, "Printed Off"), [Is].InstanceOf(Of Image))
    End Sub

    <Test>
    Public Sub VisibilityListsEachTagOnceAndClears()
        Dim tag As New CabineTRACK.DorreLio.TagStructure.DorreLio128(0, 2, 20, 10, 30.25, 8, 12, 16, 31001, "A", 5, 4, "R", 4)
        Dim hex As String = tag.GetHexString()
        AppendLine("TestCore.input.txt", "TAG " & hex)
        ' The same tag reported twice must give one row.
        AppendLine("TestCore.input.txt", "TAG " & hex)
        Assert.That(Pump(Function() frm.gvVisibTags.RowCount = 1), [Is].True)
        ' Gives a late duplicate time to appear before the count is checked again.
        Wait(500)
        Assert.That(frm.gvVisibTags.RowCount, [Is].EqualTo(1))
        Assert.That(frm.lblTagCount.Text, [Is].EqualTo("Tag Count: 1"))
        Dim row As DataRowView = CType(frm.gvVisibTags.GetRow(0), DataRowView)
        Assert.That({row("JobNbr"), row("_Assembly"), row("Component"), row("Type"), row("Height"), row("Width")},
                    [Is].EqualTo(New Object() {"31001-A5", "4R", 4, "F", 30.25D, 12.5D}))
        frm.tabMain.SelectedTabPage = frm.tabVisibility
        frm.btnClear.PerformClick()
        Assert.That(frm.gvVisibTags.RowCount, [Is].EqualTo(0))
        Assert.That(frm.lblTagCount.Text, [Is].EqualTo("Tag Count: 0"))
    End Sub

    <Test>
    Public Sub OptionsBehindPasswordSavesSettings()
        Dim moved As String = Path.Combine(Dir, "MovedCore.xml")
        ' The same CORE data with TEST STATION renamed, so a reconnect to this file shows as
        ' _coreJobName MOVED STATION.
        IO.File.WriteAllText(moved, IO.File.ReadAllText(TestData).Replace("TEST STATION", "MOVED STATION"))
        ' test-pass matches InstalledResourceCode, the SHA-256 that UseSettings stores.
        Dim pass = Answer("Enter Password", Sub(f)
                                                     CType(f, FrmEnterPassword).txtPassword.Text = "test-pass"
                                                     f.DialogResult = DialogResult.OK
                                                 End Sub)
        Dim opts = Answer("Options", Sub(f)
                                         Dim o As FrmOptions = CType(f, FrmOptions)
                                         Assert.That(o.txtPrinterIP.Text, [Is].EqualTo("127.0.0.1"))
                                         o.txtStationName.Text = "TEST STATION B"
                                         o.txtCoreEndpointName.Text = moved
                                         o.cbEnableVerboseLogging.Checked = False
                                         o.btnOK.PerformClick()
                                     End Sub)
        ' Both answers are set before the click because it returns only after both modal dialogs
        ' close.
        frm.mnuOptions.PerformClick()
        pass.Stop() : opts.Stop()
        Assert.That(opts.Count, [Is].EqualTo(1))
        Assert.That(frm.lblStationName.Text, [Is].EqualTo("TEST STATION B"))
        Assert.That(App.Configuration.VerboseLoggingEnabled, [Is].False)
        ' After the dialog the printer is expected to come back to Idle.
        Assert.That(Pump(Function() frm.lblPrinterStatus.Text = "Printer state: Idle"), [Is].True)
        ' A new endpoint: the CORE reconnects there.
        Assert.That(Pump(Function() CStr(GetPrivate(frm, "_coreJobName")) = "MOVED STATION"), [Is].True)
        Assert.That(frm.lblCoreStatus.Text, [Is].EqualTo("Core: Connected"))
        Assert.That(App.Configuration.CoreEndPointName, [Is].EqualTo(moved))
        ' The printer runs again and the search works after the dialog.
        Search(frm, "31001-A5")
        Assert.That(Pump(Function() frm.gvTags.RowCount = 5), [Is].True)
    End Sub

    <Test>
    Public Sub BarcodeEntryShowsStationName()
        Dim shown As String = Nothing
        Dim hasImage As Boolean
        Dim dlg = Answer("Barcode Entry", Sub(f)
                                               Dim b As FrmDisplayBarcode = CType(f, FrmDisplayBarcode)
                                               shown = b.lblName.Text
                                               hasImage = b.picBarcode.Image IsNot Nothing
                                               f.Close()
                                           End Sub)
        frm.mnuBarcode.PerformClick()
        dlg.Stop()
        ' Expects TEST STATION, not the configured TEST STATION A.
        Assert.That(shown, [Is].EqualTo("TEST STATION"))
        Assert.That(hasImage, [Is].True)
    End Sub

    <Test>
    Public Sub TagTotalsCountsAssetsOfJob()
        Dim totals As String = Nothing
        Dim dlg = Answer("Tag Totals", Sub(f)
                                            Dim r As FrmReport = CType(f, FrmReport)
                                            r.txtJobNbr.Text = "31001-A5"
                                            r.btnCount.PerformClick()
                                            totals = r.lblTotals.Text
                                            f.Close()
                                        End Sub)
        frm.mnuTags.PerformClick()
        dlg.Stop()
        ' Of the job's assets, three tags are expected, two stocked and one installed.
        Assert.That(totals, Does.Contain("Total tags: 3").And.Contain("Stocked: 2").And.Contain("Installed: 1"))
    End Sub

    <Test>
    Public Sub CloseSavesWindowAndRestartRestoresIt()
        frm.Bounds = New Rectangle(40, 30, 900, 700)
        frm.mnuExit.PerformClick()
        Assert.That(frm.IsDisposed OrElse Not frm.Visible, [Is].True)
        Assert.That(App.Configuration.Bounds, [Is].EqualTo(New Rectangle(40, 30, 900, 700)))
        ' The scanner is stopped: a scan after closing reaches no one.
        AppendLine("scanner.txt", "31001-A5")
        Wait(500)
        Assert.That(frm.gvTags.RowCount, [Is].EqualTo(0))
        ' Still needed: closing does not stop the printer or the CORE connection.
        StopMain(frm)
        Dim saved As String = IO.File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        ' The bounds reach the application's config file in Rectangle's comma form.
        Assert.That(saved, Does.Contain("<add key=""Bounds"" value=""40, 30, 900, 700"" />"))
        frm = New FrmMain()
        ' A new form takes the saved bounds when constructed; it is shown so TearDown closes it
        ' like any started form.
        Assert.That(frm.Bounds, [Is].EqualTo(New Rectangle(40, 30, 900, 700)))
        frm.Show()
    End Sub

    <Test>
    Public Sub PrinterStateLabelFollowsPrinter()
        ' Waits for the first Idle so the recorded changes start from a known state.
        Assert.That(Pump(Function() frm.lblPrinterStatus.Text = "Printer state: Idle"), [Is].True)
        Dim seen As New List(Of String)
        ' Records every text the label takes, since states pass faster than one poll.
        AddHandler frm.lblPrinterStatus.TextChanged, Sub() seen.Add(frm.lblPrinterStatus.Text)
        LoadJob(frm)
        frm.btnSelectAll.PerformClick()
        frm.btnSendToPrinter.PerformClick()
        Assert.That(Pump(Function() seen.Count >= 2 AndAlso seen.Last() = "Printer state: Idle"), [Is].True)
        Assert.That(seen, Does.Contain("Printer state: Printing"))
    End Sub

End Class
