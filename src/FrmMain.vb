' Main form that sets up logging, binds two data sets to the tag grids, adds a picture column that
' shows whether each row was printed, and starts the print control and bar code scanner. On
' closing it saves the window state, disconnects the scanner and ends chromedriver processes that
' have no window. CreateDorreLio128Tag turns one component record into a tag held in
' currentDorreLioTag. clearTags empties the grid data, the printed-off map and the job component
' list. The picture column reads _gvTags_printedOff by list source row index, so that map needs an
' entry for every row the grid shows.
Imports RenleTro.Logger 'Needed for logging functions
Imports RenleTro.Utility.Security
Imports RenleTro.DorreLio.DorreLioPrinting
Imports System.Drawing.Printing
Imports CabineTRACK.DorreLio.TagStructure.TLVClassMapper
Imports RenleTro.DorreLio.Core

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        'Make sure to call this after InitializeComponent().
        ControlApp.ApplyDefaults(Me)
    End Sub

#Region "Fields"

    'Printing objects
    Private currentDorreLioTag As CabineTRACK.DorreLio.TagStructure.DorreLio128 = Nothing

    Private disabled_KeyPreview As Boolean = False


    ''' <summary>
    ''' Anchored only at the start: "01" followed by 14 digits, such as "0112345678901234", matches,
    ''' and a longer string that begins that way matches too.
    ''' </summary>
    Private Const JobNumPattern As String = "^01[0-9]{14}"

    Private assblyRequestCompleted As Boolean = False
    Dim jobComponents As New List(Of ComponentMstr2)

    Dim lastBatchCsvLoadedInDir As String = ""

    'Application logging
    Public Const EVENTLOGGER_SOURCE As String = "DorreLio.Printer"
    Public Const EVENTLOGGER_LOGNAME As String = "DorreLio"
    Public elog As New EventLog

    Private _componentMstrDataTable_Desktop As dsComponentMstr.ComponentsMstrDataTable
    Private _dsComponentMstr_Desktop As dsComponentMstr
    Private _gvTags_rowCounter_visibility As Integer = 0
    Private _gvTags_rowCounter As Integer = 0
    ''' <summary>
    ''' Keyed by the grid's list source row index. True shows the apply icon in the "Printed Off"
    ''' column and False shows the cancel icon.
    ''' </summary>
    Private _gvTags_printedOff As New Dictionary(Of Integer, Boolean)
    Private _gvTags_selections_visibility As New List(Of Integer)
    Private _gvTags_selectedCounter As Integer = 0
    Private _canAutoLoadTags As Boolean = False

    Private _tagDataDataTable As dsTagData.TagDataDataTable
    Private _tagDataSet As dsTagData

    Private _validator As RenleTro.Windows.Forms.FormValidator
#End Region

#Region "Controls"

    Private components As System.ComponentModel.IContainer
#End Region


#Region "Form Events"

    ''' <summary>
    ''' The validator is created before MyBase.OnLoad raises Load. If any setup step throws, it is
    ''' logged as Critical and the remaining steps in the Try are skipped, but the station label
    ''' below is still set.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            If App.Configuration.VerboseLoggingEnabled Then
                AppLogger.Add(New FileLogger(LogLevel.Verbose))
            Else
                AppLogger.Add(New FileLogger(LogLevel.Error))
            End If

            _validator = New RenleTro.Windows.Forms.FormValidator()
            MyBase.OnLoad(e)

            LoadControls()
            _dsComponentMstr_Desktop = New dsComponentMstr
            gcTags.DataSource = _dsComponentMstr_Desktop
            gcTags.DataMember = "ComponentsMstr"
            _tagDataSet = New dsTagData
            gcVisibTags.DataSource = _tagDataSet
            gcVisibTags.DataMember = "TagData"

            ' The column exists before its handlers are attached, so the first data request finds
            ' it.
            CreateGridViewColumns(gvTags)

            'The "Printed Off" column gets its data from CustomUnboundColumnData
            AddHandler gvTags.CustomUnboundColumnData, AddressOf gvTags_CustomUnboundColumnData
            AddHandler gvTags.RowStyle, AddressOf gvTags_RowStyle
            AddHandler gvTags.RowClick, AddressOf gvTags_RowClick

            ' A second file logger is added here: Verbose_UserAction when verbose logging is on,
            ' otherwise another Error logger.
            If App.Configuration.VerboseLoggingEnabled Then
                AppLogger.Add(New FileLogger(LogLevel.Verbose_UserAction))
            Else
                AppLogger.Add(New FileLogger(LogLevel.Error))
            End If

            LoadSiComponent()

            'Initialize factory used to select which mapper to use based on part id
            CabineTRACK.DorreLio.TagStructure.DorreLio128Factory.Register()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Critical, "OnLoad having error: ex={0}", ex.Message + vbCrLf + ex.ToString)
        End Try

        ' This runs outside the Try. The centring works like this: a form 800 wide and a label 200
        ' wide give Left = 400 - 100 = 300.
        lblStationName.Text = App.Configuration.StationName
        'Center the StationName by computing the Width
        lblStationName.Left = (Me.Width / 2) - (lblStationName.Width / 2)

        Me.Refresh()

    End Sub


    ''' <summary>
    ''' The base call runs first and raises FormClosing, and the steps below run after it without
    ''' checking e.Cancel.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)

        SaveWindowState()
        DevCtrl_BarCodeScanner_Disconnect()

        ' GetProcessesByName searches the whole local machine, so any chromedriver process with an
        ' empty main window title is killed, whoever started it.
        Dim chromeDriverProcesses = Process.GetProcessesByName("chromedriver")

        For Each chromeDriverProcess In chromeDriverProcesses
            If chromeDriverProcess.MainWindowTitle = "" Then
                chromeDriverProcess.Kill()
            End If
        Next

    End Sub


    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
    End Sub

#End Region


#Region "App Methods"

    Protected Sub SaveWindowState()

        ' When the form is maximized or minimized, RestoreBounds holds the normal-state bounds, so
        ' the saved size is never the maximized one.
        If Me.WindowState = FormWindowState.Normal Then
            App.Configuration.Bounds = Me.Bounds
        Else
            App.Configuration.Bounds = Me.RestoreBounds
        End If
        App.Configuration.WindowState = Me.WindowState
        App.Configuration.Previous_Time_Interval = DateTime.Now
        'Write the configurations
        App.Configuration.Write()

    End Sub


    ''' <summary>
    ''' Gives one attempt per call. The SHA256 of the typed text must equal EncryptedValidPassword.
    ''' A wrong password shows a warning and returns False with Cancelled left as it was. Closing
    ''' the dialog any other way sets Cancelled to True, so a caller can loop until it gets True or
    ''' Cancelled. An exception is logged and returns False.
    ''' </summary>
    Protected Function CheckPasswordEntry(ByVal EncryptedValidPassword As String, Optional ByRef Cancelled As Boolean = False) As Boolean
        Dim result As Boolean = False

        Try
            Using frm As New FrmEnterPassword
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'Validate password entered vs. known valid password (stored as SHA256)
                    If EncryptStringSHA256(frm.Password) = EncryptedValidPassword Then
                        result = True
                    Else
                        MessageBox.Show("The password you entered is incorrect. Try again or press 'cancel' button.", "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    Cancelled = True
                End If
            End Using

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Critical, "CheckPasswordEntry(): exception{0}", ex)
        End Try

        Return result
    End Function


#End Region


#Region "Work Methods"

    Private Sub LoadControls()

    End Sub

    'Starts the printer control and the bar code scanner
    Private Sub LoadSiComponent()
        ' Called from the Try in OnLoad. If either call throws, the tag factory registration there
        ' is skipped.
        StartPrintControl()
        DevCtrl_BarCodeScanner_Connect()
    End Sub

    ''' <summary>
    ''' Returns False on any exception without logging, and currentDorreLioTag is replaced only
    ''' on success. On failure it still holds the previous part's tag.
    ''' </summary>
    Private Function CreateDorreLio128Tag(ByVal partNum As ComponentMstr2) As Boolean
        Try

            'Only the fractional part of the height is encoded
            Dim heightStrTemp As String = ""
            ' Only the fraction is kept. Height 23.5 gives "23.5", then ".5", and heightVal is 0.5
            ' * 32 = 16. A whole 24 gives "0." and so 0. ToString uses the current culture, so
            ' with a comma as the decimal separator no "." is found and the fraction becomes 0.
            If partNum.Height = 0 Then
                heightStrTemp = 0
            Else
                If Not partNum.Height.ToString.Contains(".") Then
                    heightStrTemp = "0."

                Else 'take all characters from the first '.' onward
                    heightStrTemp = partNum.Height.ToString.Substring(partNum.Height.ToString.IndexOf("."))

                End If

            End If

            ' This gives the fraction in 32nds. Converting the Double to UShort rounds, so .1
            ' gives 3.2, which becomes 3.
            Dim heightVal As UShort = CType(heightStrTemp, Double) * 32

            Dim widthStrTemp As String = ""
            If partNum.Width = 0 Then
                widthStrTemp = 0
            Else
                If Not partNum.Width.ToString.Contains(".") Then
                    widthStrTemp = "0."
                Else 'take all characters from the first '.' onward

                    widthStrTemp = partNum.Width.ToString.Substring(partNum.Width.ToString.IndexOf("."))


                End If
            End If

            Dim widthVal As UShort = CType(widthStrTemp, Double) * 32

            Dim jnDashPos As Integer = partNum.JobNbr.IndexOf("-"c)
            Dim jnLen As Integer = partNum.JobNbr.Length
            Dim jobNumVal As Integer = partNum.JobNbr.Substring(0, jnDashPos)

            Dim lineNumStr As String = partNum.JobNbr.Substring(jnDashPos + 1, (jnLen - (jnDashPos + 1)))
            Dim departmentStr As String = ""
            Dim lineNumVal As Integer = 0
            If IsNumeric(lineNumStr) Then
                lineNumVal = CInt(lineNumStr)
            Else
                'Line number has a letter prefix (e.g. 'B')
                departmentStr = lineNumStr.Substring(0, 1)
                lineNumVal = CInt(lineNumStr.Substring(1))
            End If

            Dim assemblyNum As String = ""
            Dim tagVendorPalletId As String = ""

            'Assembly number plus the check-sum in the last digit of the assembly bar code.
            'Digits form the assembly number, other characters the vendor pallet id.
            Dim assemblyNumCompStr As String = partNum.AssblyNum & partNum.AssblyBarCode.Substring(partNum.AssblyBarCode.Length - 1)

            For Each ch As Char In assemblyNumCompStr
                If [Char].IsDigit(ch) Then
                    assemblyNum += ch
                Else
                    tagVendorPalletId += ch
                End If
            Next
            ' If there are no digits, or the digits are too large for Integer, Parse throws and
            ' the function returns False.
            Dim assemblyNumVal As Integer = Integer.Parse(assemblyNum)

            Me.currentDorreLioTag = New CabineTRACK.DorreLio.TagStructure.DorreLio128(CabineTRACK.DorreLio.TagStructure.DorreLio128.FilterValues.Unspecified, 1, partNum.ColorCode, partNum.Style, partNum.Height, heightVal, partNum.Width, widthVal, jobNumVal, departmentStr, lineNumVal, assemblyNumVal, tagVendorPalletId, partNum.AssblyNum)


            Return True
        Catch ex1 As Exception
            Return False
        End Try

    End Function

    Private Function MapDinFromScan(ByVal theDIN As String) As String
        Dim Descript As String = ""

        ' The Integer cases are converted to String, so the comparison is text: "01" is not
        ' Case 1, and any unmapped value, letters included, comes back unchanged.
        Select Case theDIN
            Case 1
                Descript = "Mylar"
            Case 2
                Descript = "Heat Seal"
            Case 3
                Descript = "Cold Seal"
            Case 4
                Descript = "Masking"
            Case 15
                Descript = "Big Whiteboard"
            Case Else
                Descript = theDIN
        End Select

        Return Descript
    End Function

    ''' <summary>
    ''' Called between batches so the next batch starts with an empty grid and an empty printed-off
    ''' map. _gvTags_selections_visibility and the visibility counters are left as they are.
    ''' </summary>
    Private Sub clearTags()
        Try
            'Clear data from the data set
            If Me._dsComponentMstr_Desktop IsNot Nothing Then
                _dsComponentMstr_Desktop.ComponentsMstr.Clear()
                ' Commits the emptied table so it has no pending row changes.
                _dsComponentMstr_Desktop.ComponentsMstr.AcceptChanges()
            End If

            _gvTags_rowCounter = 0
            _gvTags_printedOff.Clear()
            'clear master set of parts ordered for the batch
            jobComponents.Clear()
            'disable print button
            btnSendToPrinter.Enabled = False
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}: clearTags(): exception:{1}", Me.Text, ex.Message + vbCrLf + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the "Printed Off" cell only when the grid asks for a value, that is, when e.Value is
    ''' Nothing. A row index with no entry in _gvTags_printedOff makes the dictionary lookup throw
    ''' KeyNotFoundException.
    ''' </summary>
    Sub gvTags_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs)
        If e.Value Is Nothing Then
            If _gvTags_printedOff(e.ListSourceRowIndex) Then
                e.Value = My.Resources.apply_32x32
            Else
                e.Value = My.Resources.cancel_32x32
            End If
        End If
    End Sub


    ''' <summary>
    ''' The parameter shadows any gvTags field, so the column goes on whichever view is passed in.
    ''' OnLoad passes the main tag grid.
    ''' </summary>
    Private Sub CreateGridViewColumns(ByVal gvTags As DevExpress.XtraGrid.Views.Grid.GridView)
        'Picture column with unbound data that shows whether the row has been printed off
        Dim printedOffCol As DevExpress.XtraGrid.Columns.GridColumn = gvTags.Columns.AddVisible("Printed Off")
        printedOffCol.AppearanceHeader.FontSizeDelta = 4
        ' Object unbound type lets gvTags_CustomUnboundColumnData supply images instead of bound
        ' data.
        printedOffCol.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Dim picEdit As New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        ' Zoom scales the 32x32 icons to fit the cell and keeps their proportions.
        picEdit.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        printedOffCol.ColumnEdit = picEdit

    End Sub

#End Region

End Class
