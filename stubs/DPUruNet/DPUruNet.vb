' Stand-in for the fingerprint reader's library (namespace DPUruNet): the types and members the
' login window calls, written from those calls. No reader is attached: the reader list is always
' empty, so nothing is opened or captured, and no fingerprint ever matches.

''' <summary>
''' The codes and settings that the reader calls take and give.
''' </summary>
Public Class Constants
    Public Enum ResultCode
        DP_SUCCESS = 0
        ''' <summary>No reader is attached.</summary>
        DP_NO_READER = 1
    End Enum

    Public Enum ReaderStatuses
        DP_STATUS_READY
        DP_STATUS_BUSY
        DP_STATUS_NEED_CALIBRATION
    End Enum

    Public Enum CaptureQuality
        DP_QUALITY_CANCELED
    End Enum

    Public Enum CapturePriority
        DP_PRIORITY_COOPERATIVE
    End Enum

    Public Enum CaptureProcessing
        DP_IMG_PROC_DEFAULT
    End Enum

    Public Class Formats
        Public Enum Fid
            ANSI
        End Enum

        Public Enum Fmd
            ANSI
        End Enum
    End Class
End Class

''' <summary>
''' A fingerprint image as a reader captures it.
''' </summary>
Public Class Fid
End Class

''' <summary>
''' The features of one fingerprint, as stored in the users' FingerPrint column (XML text).
''' </summary>
Public Class Fmd
    Private ReadOnly Xml As String

    Private Sub New(ByVal XmlText As String)
        Xml = XmlText
    End Sub

    Public Shared Function DeserializeXml(ByVal XmlText As String) As Fmd
        Return New Fmd(XmlText)
    End Function
End Class

''' <summary>
''' A result code with the data that goes with it.
''' </summary>
Public Class DataResult(Of T)
    Public Property ResultCode As Constants.ResultCode
    Public Property Data As T
End Class

Public Class CaptureResult
    Public Property ResultCode As Constants.ResultCode = Constants.ResultCode.DP_NO_READER
    Public Property Quality As Constants.CaptureQuality = Constants.CaptureQuality.DP_QUALITY_CANCELED
    Public Property Data As Fid
End Class

Public Class IdentifyResult
    Public Property ResultCode As Constants.ResultCode
    ''' <summary>
    ''' For each candidate found, the position of the matching features among those given.
    ''' </summary>
    Public Property Indexes As Integer()() = New Integer(-1)() {}
End Class

Public Class FeatureExtraction
    ''' <summary>
    ''' Features come only from a reader's capture, so without a reader there are none.
    ''' </summary>
    Public Shared Function CreateFmdFromFid(ByVal Image As Fid, ByVal Format As Constants.Formats.Fmd) As DataResult(Of Fmd)
        Return New DataResult(Of Fmd) With {.ResultCode = Constants.ResultCode.DP_NO_READER}
    End Function
End Class

Public Class Comparison
    ''' <summary>
    ''' Finds which of the stored features match the given ones. The stand-in cannot compare, so
    ''' it finds none: a fingerprint never logs a user in.
    ''' </summary>
    Public Shared Function Identify(ByVal Features As Fmd, ByVal ViewIndex As Integer, ByVal Candidates As IEnumerable(Of Fmd), ByVal Threshold As Integer, ByVal CandidateCount As Integer) As IdentifyResult
        Return New IdentifyResult With {.ResultCode = Constants.ResultCode.DP_SUCCESS}
    End Function
End Class

''' <summary>
''' An attached reader. None is ever attached, so no instance is made outside this library.
''' </summary>
Public Class Reader
    Implements IDisposable

    Public Delegate Sub CaptureCallback(ByVal Result As CaptureResult)
    Public Event On_Captured As CaptureCallback

    Public Class ReaderDescription
        Public Property SerialNumber As String = ""
    End Class

    Public Class ReaderCapabilities
        Public Property Resolutions As Integer() = {0}
    End Class

    Public Class ReaderStatus
        Public Property Status As Constants.ReaderStatuses = Constants.ReaderStatuses.DP_STATUS_READY
    End Class

    Public ReadOnly Property Description As New ReaderDescription
    Public ReadOnly Property Capabilities As New ReaderCapabilities
    Public ReadOnly Property Status As New ReaderStatus

    Friend Sub New()
    End Sub

    Public Function Open(ByVal Priority As Constants.CapturePriority) As Constants.ResultCode
        Return Constants.ResultCode.DP_NO_READER
    End Function

    Public Function GetStatus() As Constants.ResultCode
        Return Constants.ResultCode.DP_NO_READER
    End Function

    Public Function Calibrate() As Constants.ResultCode
        Return Constants.ResultCode.DP_NO_READER
    End Function

    Public Function CaptureAsync(ByVal Format As Constants.Formats.Fid, ByVal Processing As Constants.CaptureProcessing, ByVal Resolution As Integer) As Constants.ResultCode
        Return Constants.ResultCode.DP_NO_READER
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>
''' The readers attached to the machine: always none.
''' </summary>
Public Class ReaderCollection
    Inherits ObjectModel.ReadOnlyCollection(Of Reader)

    Private Sub New()
        MyBase.New(New List(Of Reader))
    End Sub

    Public Shared Function GetReaders() As ReaderCollection
        Return New ReaderCollection
    End Function
End Class
