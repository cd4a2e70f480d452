' Stand-in for the CORE service client (the CORE server can't be had), replaced by a small local
' implementation over a data file: the endpoint name is the path of an XML file (CoreData.xml)
' holding the stations by printer serial, the components and the assets by job. Observations are
' recorded in "<data>.observations.txt"; tag reads and applied labels come from lines
' ("TAG <hex>", "APPLIED <hex>") appended to "<data>.input.txt", which the client watches.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Xml.Linq

Namespace RenleTro.DorreLio.Core

    Public Class CoreClientControl
        Public Delegate Sub ConnectionStatusChangedDelegate(obj As Object, connected As Boolean)
        Public Delegate Sub AuthenticationChangedDelegate(obj As Object, resp As CoreAuthResponse)
        Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
        Public Event AuthenticationChanged As AuthenticationChangedDelegate

        Private ReadOnly _dataFile As String
        Private ReadOnly _serialNbr As String
        Private _data As XElement
        Private _stationName As String = ""
        Private _connected As Boolean
        Private _authenticated As Boolean
        Private _stopping As Boolean
        Private _thread As Thread
        Private _input As FileTail
        Private ReadOnly _work As New Queue(Of Action)
        Private ReadOnly _wake As New AutoResetEvent(False)

        Public Sub New(endPointName As String, serialNbr As String)
            _dataFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(endPointName, ""))
            _serialNbr = If(serialNbr, "")
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return _connected
            End Get
        End Property

        Public Function IsRunning() As Boolean
            Return _thread IsNot Nothing AndAlso _thread.IsAlive AndAlso Not _stopping
        End Function

        Private ReadOnly Property InputFile As String
            Get
                Return Path.ChangeExtension(_dataFile, ".input.txt")
            End Get
        End Property

        Public Sub Start()
            _stopping = False
            ' Only lines written to the input file from now on count.
            _input = New FileTail(InputFile)
            _thread = New Thread(AddressOf Run) With {.IsBackground = True, .Name = "CORE client"}
            _thread.Start()
        End Sub

        Public Sub ShutdownWithWait(ms As Integer)
            _stopping = True
            _wake.Set()
            If _thread IsNot Nothing AndAlso _thread.IsAlive AndAlso Thread.CurrentThread IsNot _thread Then _thread.Join(ms)
            _connected = False
        End Sub

        Public Sub Shutdown()
            ShutdownWithWait(0)
        End Sub

        ' The client's thread: connect (read the data file), authenticate the printer serial,
        ' then run queued callbacks and watch the input file until shut down.
        Private Sub Run()
            Try
                _data = XElement.Load(_dataFile)
            Catch ex As Exception
                RaiseEvent ConnectionStatusChanged(Me, False)
                RaiseEvent AuthenticationChanged(Me, New CoreAuthResponse(ErrorCode.NotConnected, "Cannot read CORE data " & _dataFile & ": " & ex.Message))
                Return
            End Try
            _connected = True
            RaiseEvent ConnectionStatusChanged(Me, True)

            Dim station = _data.Elements("Station").FirstOrDefault(Function(s) CStr(s.@Serial) = _serialNbr)
            If station Is Nothing Then
                _connected = False
                RaiseEvent AuthenticationChanged(Me, New CoreAuthResponse(ErrorCode.NotAuthorized, "Printer serial " & _serialNbr & " is not a known station"))
                RaiseEvent ConnectionStatusChanged(Me, False)
                Return
            End If
            _stationName = station.@Name
            _authenticated = True
            RaiseEvent AuthenticationChanged(Me, New CoreAuthResponse(ErrorCode.None, "Authenticated as " & _stationName) With {.Name = _stationName})

            While Not _stopping
                Dim job As Action = Nothing
                SyncLock _work
                    If _work.Count > 0 Then job = _work.Dequeue()
                End SyncLock
                If job IsNot Nothing Then
                    job()
                Else
                    ReadInput()
                    _wake.WaitOne(150)
                End If
            End While
        End Sub

        Private Sub ReadInput()
            For Each line In _input.NewLines()
                Dim parts = line.Split({" "c, ControlChars.Tab}, 2, StringSplitOptions.RemoveEmptyEntries)
                If parts.Length < 2 Then Continue For
                Select Case parts(0).ToUpperInvariant()
                    Case "TAG"
                        CoreCallbackHandler.RaiseVisibilityMonitor(New Observation(Now, parts(1).Trim(), "", 0, 0L, _stationName, "Tag Read",
                                                                                   Observation.ObservationType.TagRead, 1, 0, 0.0, "", ""))
                    Case "APPLIED"
                        CoreCallbackHandler.RaiseLabelApplied(New LabelApplied With {.RFIDEPC = parts(1).Trim()})
                End Select
            Next
        End Sub

        Private Function Ready() As Boolean
            Return _connected AndAlso _authenticated AndAlso _data IsNot Nothing
        End Function

        Private Function JobRows(name As String, jobNbr As String) As IEnumerable(Of XElement)
            Dim job As String = If(jobNbr, "").Trim()
            Return _data.Elements(name).Where(Function(e) String.Equals(CStr(e.@JobNbr), job, StringComparison.OrdinalIgnoreCase))
        End Function

        ' Copies an element's attributes onto the like-named properties of a new T.
        Private Shared Function FromXml(Of T As New)(e As XElement) As T
            Dim item As New T
            For Each a In e.Attributes()
                Dim p = GetType(T).GetProperty(a.Name.LocalName)
                If p IsNot Nothing Then p.SetValue(item, Convert.ChangeType(a.Value, p.PropertyType, CultureInfo.InvariantCulture), Nothing)
            Next
            Return item
        End Function

        Public Function GetCabinets2_ByJobNbr(jobNbr As String, ByRef resp As ComponentMstr2ListResponse, stationName As String) As Boolean
            If Not Ready() Then Return False
            Dim found As New ComponentMstr2ListResponse With {
                .ComponentList2 = JobRows("Component", jobNbr).Select(Function(e) FromXml(Of ComponentMstr2)(e)).ToList()}
            found.ListCnt = found.ComponentList2.Count
            resp = found
            ' As the server would, the list is also pushed to the station as a callback.
            If found.ListCnt > 0 Then
                SyncLock _work
                    _work.Enqueue(Sub() CoreCallbackHandler.RaiseStationItems(found))
                End SyncLock
                _wake.Set()
            End If
            Return True
        End Function

        Public Function AssetMaster_GetByJobNbr(jobNbr As String, ByRef resp As AssetMstrListResponse) As Boolean
            If Not Ready() Then Return False
            resp = New AssetMstrListResponse With {
                .AssetList = JobRows("Asset", jobNbr).Select(Function(e) FromXml(Of AssetMaster)(e)).ToList()}
            Return True
        End Function

        Public Function LogObservation(obs As Observation) As Boolean
            If Not Ready() OrElse obs Is Nothing OrElse String.IsNullOrEmpty(obs.EPCData) Then Return False
            Dim line As String = String.Join(vbTab, obs.ObsTime.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture),
                                             obs.ObsType, obs.StationName, obs.TagType, obs.EPCData)
            Try
                File.AppendAllText(Path.ChangeExtension(_dataFile, ".observations.txt"), line & Environment.NewLine)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace
