' Stand-in for the CORE service's client types (the CORE server can't be had): the data classes,
' responses and callbacks the program uses, answered by the small local implementation in
' CoreClientControl.vb over the data file CoreData.xml.

Namespace RenleTro.DorreLio.Core

    Public Delegate Sub StationItemsDelegage(assemblyList As ComponentMstr2ListResponse)
    Public Delegate Sub VisibilityMonitorDelegate(visibility As Observation)
    Public Delegate Sub LabelAppliedDelegate(lbl As LabelApplied)

    Public Enum ErrorCode
        None
        Indeterminate
        NotAuthorized
        NotConnected
    End Enum

    Public Class CoreAuthResponse
        Private ReadOnly _code As ErrorCode

        Public Sub New(code As ErrorCode, errMsg As String)
            _code = code
            Me.ErrMsg = errMsg
        End Sub

        Public Property ErrMsg As String
        Public Property Name As String = ""

        Public ReadOnly Property IsError As Boolean
            Get
                Return _code <> ErrorCode.None
            End Get
        End Property
    End Class

    Public Class ComponentMstr2
        Public Property JobNbr As String = ""
        Public Property JobName As String = ""
        Public Property Style As Integer
        Public Property StyleDesc As String = ""
        Public Property ColorCode As Integer
        Public Property ColorDesc As String = ""
        Public Property Acct As String = ""
        Public Property WO As String = ""
        Public Property AssblyNum As Integer
        Public Property AssblyBarCode As String = ""
        Public Property CmpntAssblyId As String = ""
        Public Property DoorCount As Integer
        Public Property Type As String = ""
        Public Property WITInfo As String = ""
        Public Property Height As Decimal
        Public Property Width As Decimal
        Public Property RoomName As String = ""
    End Class

    Public Class ComponentMstr2ListResponse
        Public Property ListCnt As Integer
        Public Property ComponentList2 As New List(Of ComponentMstr2)
    End Class

    Public Class AssetMaster
        Public Property JobNbr As String = ""
        Public Property Assembly As String = ""
        Public Property Component As Integer
        Public Property Status As String = ""
    End Class

    Public Class AssetMstrListResponse
        Public Property AssetList As New List(Of AssetMaster)
    End Class

    Public Class Observation
        Public Enum ObservationType
            UIDPrinted
            TagRead
        End Enum

        ' The reader details (tid, antenna, rssi, read count, filter, value, extras) are taken
        ' as the service's call has them; nothing in the program reads them back.
        Public Sub New(obsTime As DateTime, epcData As String, tid As String, antenna As Integer, rssi As Long,
                       stationName As String, description As String, obsType As ObservationType, readCount As Integer,
                       filterValue As Integer, value As Double, extra1 As String, extra2 As String)
            Me.ObsTime = obsTime
            Me.EPCData = epcData
            Me.StationName = stationName
            Me.ObsType = obsType
        End Sub

        Public Property ObsTime As DateTime
        Public Property EPCData As String
        Public Property TagType As Integer
        Public Property ObsType As ObservationType
        Public Property StationName As String
    End Class

    Public Class LabelApplied
        Public Property RFIDEPC As String = ""
    End Class

    ''' <summary>The server's callbacks; CoreClientControl raises them from its own thread.</summary>
    Public Class CoreCallbackHandler
        Public Shared Event StationItemsEvent As StationItemsDelegage
        Public Shared Event VisibilityMonitorEvent As VisibilityMonitorDelegate
        Public Shared Event Label_AppliedEvent As LabelAppliedDelegate

        Friend Shared Sub RaiseStationItems(resp As ComponentMstr2ListResponse)
            RaiseEvent StationItemsEvent(resp)
        End Sub

        Friend Shared Sub RaiseVisibilityMonitor(obs As Observation)
            RaiseEvent VisibilityMonitorEvent(obs)
        End Sub

        Friend Shared Sub RaiseLabelApplied(lbl As LabelApplied)
            RaiseEvent Label_AppliedEvent(lbl)
        End Sub
    End Class

End Namespace
