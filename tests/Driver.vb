Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts FrmMain as the program does, pumps its message loop, and answers its dialogs.
''' </summary>
Friend Module Driver

    Friend ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Friend ReadOnly TestData As String = Path.Combine(Dir, "TestCore.xml")

    'Pumps the message loop until the condition holds; False on timeout.
    Friend Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 8000) As Boolean
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop While DateTime.Now < until
        Return False
    End Function

    Friend Sub Wait(ByVal ms As Integer)
        Pump(Function() False, ms)
    End Sub

    'Settings that point the program at the stand-ins and the tests' data.
    Friend Sub UseSettings(Optional ByVal endPoint As String = Nothing)
        With App.Configuration
            .CoreEndPointName = If(endPoint, TestData)
            .StationName = "TEST STATION A"
            .PrinterIPAddress = "127.0.0.1"
            .VerboseLoggingEnabled = True
            .InstalledResourceCode = RenleTro.Utility.Security.EncryptStringSHA256("test-pass")
            .Bounds = Rectangle.Empty
            .WindowState = FormWindowState.Normal
        End With
    End Sub

    Private ReadOnly openSince As New Dictionary(Of Form, DateTime)
    Private watchdog As Windows.Forms.Timer

    'A dialog that no test answers is closed after a while, so a broken job fails instead of hanging.
    Private Sub CloseForgottenDialogs()
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            If Not openSince.ContainsKey(f) Then openSince(f) = DateTime.Now
            If DateTime.Now - openSince(f) > TimeSpan.FromSeconds(10) Then f.DialogResult = DialogResult.Cancel
        Next
    End Sub

    'Shows FrmMain and waits until the CORE has answered its authentication.
    Friend Function StartMain(Optional ByVal endPoint As String = Nothing) As FrmMain
        If watchdog Is Nothing Then
            watchdog = New Windows.Forms.Timer With {.Interval = 500}
            AddHandler watchdog.Tick, Sub() CloseForgottenDialogs()
            watchdog.Start()
        End If
        UseSettings(endPoint)
        Dim frm As New FrmMain()
        frm.Show()
        Pump(Function() frm.lblCoreStatus.Text.StartsWith("Core: "))
        Return frm
    End Function

    'Closes the form and stops what it started (the program leaves the printer and CORE running).
    Friend Sub StopMain(ByVal frm As FrmMain)
        If Not frm.IsDisposed Then frm.Close()
        CallPrivate(frm, "StopPrintControl")
        CallPrivate(frm, "StationData_CoreDisconnect")
        Application.DoEvents()
    End Sub

    Friend Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Friend Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    'Searches as the operator does: the job typed in Order#, then Enter.
    Friend Sub Search(ByVal frm As FrmMain, ByVal job As String)
        frm.txtJobNum.Text = job
        CallPrivate(frm.txtJobNum, "OnKeyPress", New KeyPressEventArgs(ControlChars.Cr))
    End Sub

    'The tests' job of five distinct components, in the grid.
    Friend Sub LoadJob(ByVal frm As FrmMain)
        Search(frm, "31001-A5")
        Pump(Function() frm.gvTags.RowCount = 5)
    End Sub

    Friend Function Cell(ByVal frm As FrmMain, ByVal row As Integer, ByVal field As String) As String
        Return CStr(frm.gvTags.GetRowCellValue(row, field))
    End Function

    'One field of every grid row, top to bottom.
    Friend Function Cells(ByVal frm As FrmMain, ByVal field As String) As String()
        Return Enumerable.Range(0, frm.gvTags.RowCount).Select(Function(i) Cell(frm, i, field)).ToArray()
    End Function

    'The colour that the grid paints in a row's job name cell.
    Friend Function RowColor(ByVal frm As FrmMain, ByVal row As Integer) As Color
        Dim grid As DataGridView = CType(frm.gcTags.Controls(0), DataGridView)
        Dim r As Rectangle = grid.GetCellDisplayRectangle(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = frm.colJobName.Caption).Index, row, False)
        Using bmp As New Bitmap(grid.Width, grid.Height)
            grid.DrawToBitmap(bmp, New Rectangle(0, 0, grid.Width, grid.Height))
            Return bmp.GetPixel(r.Right - 3, r.Top + r.Height \ 2)
        End Using
    End Function

    'Lines appended to a file that a stand-in watches (scanner, CORE input).
    Friend Sub AppendLine(ByVal file As String, ByVal line As String)
        IO.File.AppendAllText(Path.Combine(Dir, file), line & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Answers the next open form (a dialog or message box) whose caption is given: the action
    ''' runs on it from a timer, inside the dialog's own modal loop. Returns a counter of answers.
    ''' </summary>
    Friend Function Answer(ByVal caption As String, ByVal action As Action(Of Form)) As Counter
        Dim count As New Counter
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Visible AndAlso f.Text = caption AndAlso Not count.Seen.Contains(f) Then
                                       count.Seen.Add(f)
                                       action(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        count.Timer = t
        Return count
    End Function

    Friend Class Counter
        Friend Seen As New List(Of Form)
        Friend Timer As Windows.Forms.Timer
        Friend ReadOnly Property Count As Integer
            Get
                Return Seen.Count
            End Get
        End Property
        Friend Sub [Stop]()
            Timer.Stop()
        End Sub
    End Class

    'The texts of a form and all its controls.
    Friend Function AllText(ByVal c As Control) As String
        Return c.Text & "|" & String.Join("|", c.Controls.Cast(Of Control).Select(Function(x) AllText(x)))
    End Function

    Friend Sub Click(ByVal f As Form, ByVal buttonName As String)
        CType(f.Controls.Find(buttonName, True).First(), Button).PerformClick()
    End Sub

    Friend Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

End Module
