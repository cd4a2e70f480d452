Imports CabineTRACK.DorreLio.TagStructure
Imports RenleTro.DorreLio.Core

''' <summary>
''' The rules and error paths that the jobs rest on.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RuleTests

    ''' <summary>
    ''' Every part gets the same ColorCode 20 and Style 10, so only the job, sizes, assembly and bar
    ''' code change between cases.
    ''' </summary>
    Private Shared Function Part(ByVal job As String, ByVal height As Decimal, ByVal width As Decimal, ByVal assembly As Integer, ByVal barCode As String) As ComponentMstr2
        Return New ComponentMstr2 With {.JobNbr = job, .Height = height, .Width = width, .AssblyNum = assembly, .AssblyBarCode = barCode, .ColorCode = 20, .Style = 10}
    End Function

    Private Shared Function Tag(ByVal frm As FrmMain, ByVal part As ComponentMstr2) As DorreLio128
        ' CreateDorreLio128Tag reports success as a Boolean and stores the tag in the private
        ' currentDorreLioTag field, so the field is only read when the call returned True; on
        ' False this returns Nothing and the caller's next member access fails.
        If Not CBool(CallPrivate(frm, "CreateDorreLio128Tag", part)) Then Return Nothing
        Return CType(GetPrivate(frm, "currentDorreLioTag"), DorreLio128)
    End Function

    <Test>
    Public Sub CreateTag_EncodesSizesIn32ndsAndSplitsJobLineAndAssembly()
        Using frm As New FrmMain()
            Dim t As DorreLio128 = Tag(frm, Part("12345-B7", 30.25D, 15.5D, 12, "1234512L"))
            ' Fractions are counted in 32nds: 30.25 gives 30 inches and 0.25 × 32 = 8, and 15.5
            ' gives 15 inches and 0.5 × 32 = 16.
            Assert.That({t.HeightIN, t.Height32nd, t.WidthIN, t.Width32nd}, [Is].EqualTo({30, 8, 15, 16}))
            Assert.That(t.JobNbr, [Is].EqualTo("12345-B7"))
            ' From job "12345-B7", assembly 12 and bar code "1234512L", the prefix and suffix
            ' together must read "12L".
            Assert.That(t.AssemblyPrefix.ToString() & t.AssemblySuffix, [Is].EqualTo("12L"))
            Assert.That(t.Component, [Is].EqualTo(12))
            ' A whole size has no 32nds; a line without a letter has no department; a digit
            ' at the end of the bar code joins the assembly number.
            t = Tag(frm, Part("24018-12", 24D, 0D, 3, "240183"))
            ' Width 0 is checked only through its 32nds, which must be 0.
            Assert.That({t.HeightIN, t.Height32nd, t.Width32nd}, [Is].EqualTo({24, 0, 0}))
            Assert.That(t.JobNbr, [Is].EqualTo("24018-12"))
            ' Assembly 3 and the trailing digit 3 of "240183" make the prefix 33.
            Assert.That(t.AssemblyPrefix, [Is].EqualTo(33))
        End Using
    End Sub

    <Test>
    Public Sub CreateTag_IsFalseAndKeepsPreviousTagForJobWithoutDash()
        Using frm As New FrmMain()
            Dim first As DorreLio128 = Tag(frm, Part("12345-B7", 30D, 10D, 12, "1234512L"))
            ' Both "12345" and "ABC-1" must be refused, even though "ABC-1" has a dash.
            Assert.That(CallPrivate(frm, "CreateDorreLio128Tag", Part("12345", 30D, 10D, 12, "1234512L")), [Is].False)
            Assert.That(CallPrivate(frm, "CreateDorreLio128Tag", Part("ABC-1", 30D, 10D, 12, "1234512L")), [Is].False)
            ' SameAs checks the reference, so the refused calls must leave the stored tag
            ' untouched rather than store a rebuilt or empty one.
            Assert.That(GetPrivate(frm, "currentDorreLioTag"), [Is].SameAs(first))
        End Using
    End Sub

    <Test>
    Public Sub MapDinFromScan_NamesKnownTypesAndPassesOthers()
        ' Types 1 to 4 and 15 get names, and any other text comes back unchanged.
        Using frm As New FrmMain()
            ' Select Case compares as text, so "01" is not type 1.
            Assert.That({"1", "2", "3", "4", "15", "01"}.Select(Function(d) CStr(CallPrivate(frm, "MapDinFromScan", d))),
                        [Is].EqualTo({"Mylar", "Heat Seal", "Cold Seal", "Masking", "Big Whiteboard", "01"}))
        End Using
    End Sub

    <Test>
    Public Sub CheckPasswordEntry_TellsWrongFromCancelled()
        UseSettings()
        Using frm As New FrmMain()
            ' The stored code is the hashed password, as the last check of the options test shows,
            ' and it is what the entry is tested against.
            Dim code As String = App.Configuration.InstalledResourceCode
            Dim warn = Answer("Incorrect Password", Sub(f) f.DialogResult = DialogResult.OK)
            Dim pass = Answer("Enter Password", Sub(f)
                                                         CType(f, FrmEnterPassword).txtPassword.Text = "wrong"
                                                         f.DialogResult = DialogResult.OK
                                                     End Sub)
            ' The arguments stay in one array so that what the method writes to its second
            ' parameter can be read back from args(1).
            Dim args As Object() = {code, False}
            Assert.That(CallPrivate(frm, "CheckPasswordEntry", args), [Is].False)
            ' The dialog handlers are stopped before their counts are read.
            pass.Stop() : warn.Stop()
            Assert.That(warn.Count, [Is].EqualTo(1))
            ' A wrong password shows one warning and leaves the second argument False.
            Assert.That(args(1), [Is].False)
            pass = Answer("Enter Password", Sub(f) f.DialogResult = DialogResult.Cancel)
            Assert.That(CallPrivate(frm, "CheckPasswordEntry", args), [Is].False)
            pass.Stop()
            ' Cancelling also returns False but sets the second argument True, which is the only
            ' way the two outcomes differ.
            Assert.That(args(1), [Is].True)
        End Using
    End Sub

    <Test>
    Public Sub Options_ValidatesPrinterIpFirstAndChangesPassword()
        UseSettings()
        ' With an empty endpoint, the second OK fails on the endpoint once the printer IP is
        ' valid, which is how the test proves the IP is checked first.
        App.Configuration.CoreEndPointName = ""
        Dim messages As New List(Of String)
        Dim msg = Answer("Invalid Data", Sub(f)
                                              messages.Add(AllText(f))
                                              Click(f, "btnOK")
                                          End Sub)
        Dim security = Answer("Security", Sub(f) Click(f, "btnOK"))
        Using o As New FrmOptions(False)
            o.Show()
            ' An octet of 999 is out of range, so OK must leave the form open with DialogResult
            ' None.
            o.txtPrinterIP.Text = "999.1.1.1"
            o.btnOK.PerformClick()
            Wait(300)
            Assert.That(o.DialogResult, [Is].EqualTo(DialogResult.None))
            o.txtPrinterIP.Text = "127.0.0.1"
            o.btnOK.PerformClick()
            Wait(300)
            ' Security tab: a wrong current password is refused, the right one changes it.
            o.btnSecurity.PerformClick()
            o.txtCurrentPassword.Text = "nope"
            o.btnSetNewPassword.PerformClick()
            Wait(300)
            o.txtCurrentPassword.Text = "test-pass"
            o.txtNewPassword1.Text = "new-pass" : o.txtNewPassword2.Text = "new-pass"
            o.btnSetNewPassword.PerformClick()
        End Using
        msg.Stop() : security.Stop()
        ' One message for the bad IP and one for the empty endpoint; the security steps add none.
        Assert.That(messages.Count, [Is].EqualTo(2))
        Assert.That(messages(0), Does.Contain("Printer IP"))
        Assert.That(messages(1), Does.Contain("Core EndPoint"))
        Assert.That(security.Count, [Is].EqualTo(1))
        ' After the change, the stored code must equal the SHA-256 hash of the new password.
        Assert.That(App.Configuration.InstalledResourceCode, [Is].EqualTo(RenleTro.Utility.Security.EncryptStringSHA256("new-pass")))
    End Sub

    <Test>
    Public Sub Print_FailedLogFlagsEveryRowWithOneMessage()
        ' A CORE whose record can't be written refuses each observation.
        Dim data As String = Path.Combine(Dir, "FailCore.xml")
        ' The test works on a copy, so the shared test data is never changed.
        IO.File.Copy(TestData, data, True)
        Dim record As String = Path.Combine(Dir, "FailCore.observations.txt")
        ' A directory at the record's file path makes the write of each observation fail.
        If Not IO.Directory.Exists(record) Then IO.Directory.CreateDirectory(record)
        Dim frm As FrmMain = StartMain(data)
        Try
            LoadJob(frm)
            Dim msg = Answer("Error Message", Sub(f) Click(f, "btnOK"))
            frm.btnSelectAll.PerformClick()
            ' Only rows 0 to 2 stay selected for printing.
            frm.gvTags.UnselectRow(3) : frm.gvTags.UnselectRow(4)
            frm.btnSendToPrinter.PerformClick()
            ' Pump waits until all three selected rows are flagged, since printing does not finish
            ' within the click.
            Assert.That(Pump(Function() Enumerable.Range(0, 3).All(Function(i) CBool(frm.gvTags.GetRowCellValue(i, "ErrorPrint")))), [Is].True)
            Wait(500)
            msg.Stop()
            ' Three failed rows still raise a single message.
            Assert.That(msg.Count, [Is].EqualTo(1))
            ' Unselected row 3 is never flagged.
            Assert.That(frm.gvTags.GetRowCellValue(3, "ErrorPrint"), [Is].False)
            ' ToArgb compares only the colour value, not how the Color was named.
            Assert.That(RowColor(frm, 0).ToArgb(), [Is].EqualTo(Color.LightPink.ToArgb()))
        Finally
            ' The main form is stopped even when an assertion fails.
            StopMain(frm)
        End Try
    End Sub

End Class
