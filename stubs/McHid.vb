' Stand-in for the mcHID.dll USB HID interface (a Windows DLL, not to be had here). The device
' behind it is the VELROTEC UV stand-in (VelrotecUV.vb): plugged while the file that the
' environment variable VELROTEC_UV_FILE names exists, unplugged when it is removed, checked about
' once a second. Reports are 65 bytes passed by their first element, as to the DLL: byte 0 the
' report ID (0), bytes 1-64 the report.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Threading

Public NotInheritable Class McHid

    Public Enum Notice
        Plugged
        Unplugged
        ReportArrived
    End Enum

    Private Const FileSetting As String = "VELROTEC_UV_FILE"
    Private Const VendorID As Integer = &H1781
    Private Const ProductID As Integer = &H7EE
    Private Const DeviceHandle As Integer = 1
    Private Const ReportSize As Integer = 65

    Private Shared ReadOnly gate As New Object
    Private Shared ReadOnly device As New VelrotecUV
    Private Shared ReadOnly reports As New Queue(Of Byte())
    Private Shared notify As Action(Of Notice, Integer)
    Private Shared watch As Timer
    Private Shared plugged As Boolean
    Private Shared readNotify As Boolean

    ''' <summary>Starts watching for the device; notices go to notify, from any thread.</summary>
    Public Shared Function Connect(ByVal notify As Action(Of Notice, Integer)) As Boolean
        SyncLock gate
            watch?.Dispose()
            McHid.notify = notify
            plugged = False
            watch = New Timer(AddressOf Look, Nothing, 0, 1000)
        End SyncLock
        Return True
    End Function

    Public Shared Function Disconnect() As Boolean
        SyncLock gate
            watch?.Dispose()
            watch = Nothing
            notify = Nothing
            plugged = False
        End SyncLock
        Return True
    End Function

    Private Shared Sub Look(ByVal state As Object)
        Dim path As String = Environment.GetEnvironmentVariable(FileSetting)
        Dim present As Boolean = Not String.IsNullOrEmpty(path) AndAlso File.Exists(path)
        SyncLock gate
            If notify Is Nothing OrElse present = plugged Then Return
            plugged = present
            readNotify = False
            reports.Clear()
            If present Then device.Plug(File.ReadAllLines(path))
            notify(If(present, Notice.Plugged, Notice.Unplugged), DeviceHandle)
        End SyncLock
    End Sub

    Public Shared Function GetVendorID(ByVal pHandle As Integer) As Integer
        Return If(pHandle = DeviceHandle, VendorID, 0)
    End Function

    Public Shared Function GetProductID(ByVal pHandle As Integer) As Integer
        Return If(pHandle = DeviceHandle, ProductID, 0)
    End Function

    Public Shared Function GetHandle(ByVal pVendorID As Integer, ByVal pProductID As Integer) As Integer
        Return If(plugged AndAlso pVendorID = VendorID AndAlso pProductID = ProductID, DeviceHandle, 0)
    End Function

    Public Shared Sub SetReadNotify(ByVal pHandle As Integer, ByVal pValue As Boolean)
        If pHandle = DeviceHandle Then readNotify = pValue
    End Sub

    ''' <summary>Fills the 65 bytes from pData on with the oldest report the device sent.</summary>
    Public Shared Function Read(ByVal pHandle As Integer, ByRef pData As Byte) As Boolean
        SyncLock gate
            If pHandle <> DeviceHandle OrElse reports.Count = 0 Then Return False
            Dim report As Byte() = reports.Dequeue()
            Unsafe.CopyBlock(pData, report(0), ReportSize)
        End SyncLock
        Return True
    End Function

    ''' <summary>Sends the 65 bytes from pData on to the device; a reply comes back as a report.</summary>
    Public Shared Function WriteEx(ByVal pVendorID As Integer, ByVal pProductID As Integer, ByRef pData As Byte) As Boolean
        Dim report(ReportSize - 1) As Byte
        Unsafe.CopyBlock(report(0), pData, ReportSize)
        SyncLock gate
            If GetHandle(pVendorID, pProductID) = 0 Then Return False
            Dim reply As String = device.Receive(report)
            If reply Is Nothing Then Return True
            Dim answer(ReportSize - 1) As Byte
            Encoding.ASCII.GetBytes(reply, 0, Math.Min(reply.Length, ReportSize - 1), answer, 1)
            reports.Enqueue(answer)
            If readNotify Then notify?.Invoke(Notice.ReportArrived, DeviceHandle)
        End SyncLock
        Return True
    End Function

End Class
