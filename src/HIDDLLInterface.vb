''' <summary>
''' The program's link to the USB HID interface (mcHID). ConnectToHID hands the interface's
''' notices to the form on its UI thread, as window messages would reach it: a device attached
''' calls OnChanged and OnPlugged, a device removed OnUnplugged, and a report received OnRead
''' while read notify is on. Buffers are passed by their first element and hold 65 bytes.
''' </summary>
Module HIDDLLInterface

    Private HostForm As GARVEVEL_APP

    Public Function ConnectToHID(ByVal targetForm As GARVEVEL_APP) As Boolean
        HostForm = targetForm
        Return McHid.Connect(AddressOf HidNotice)
    End Function

    Public Function DisconnectFromHID() As Boolean
        Return McHid.Disconnect()
    End Function

    Public Function hidGetVendorID(ByVal pHandle As Integer) As Integer
        Return McHid.GetVendorID(pHandle)
    End Function

    Public Function hidGetProductID(ByVal pHandle As Integer) As Integer
        Return McHid.GetProductID(pHandle)
    End Function

    Public Function hidGetHandle(ByVal pVendorID As Integer, ByVal pProductID As Integer) As Integer
        Return McHid.GetHandle(pVendorID, pProductID)
    End Function

    Public Sub hidSetReadNotify(ByVal pHandle As Integer, ByVal pValue As Boolean)
        McHid.SetReadNotify(pHandle, pValue)
    End Sub

    Public Function hidRead(ByVal pHandle As Integer, ByRef pData As Byte) As Boolean
        Return McHid.Read(pHandle, pData)
    End Function

    Public Function hidWriteEx(ByVal pVendorID As Integer, ByVal pProductID As Integer, ByRef pData As Byte) As Boolean
        Return McHid.WriteEx(pVendorID, pProductID, pData)
    End Function

    ' The interface calls this from any thread; the form that was connected then hears of it on
    ' its own thread. A form already closed hears nothing.
    Private Sub HidNotice(ByVal notice As McHid.Notice, ByVal pHandle As Integer)
        Dim target As GARVEVEL_APP = HostForm
        Try
            target.BeginInvoke(Sub()
                                   Select Case notice
                                       Case McHid.Notice.Plugged
                                           target.OnChanged()
                                           target.OnPlugged(pHandle)
                                       Case McHid.Notice.Unplugged
                                           target.OnUnplugged(pHandle)
                                       Case McHid.Notice.ReportArrived
                                           target.OnRead(pHandle)
                                   End Select
                               End Sub)
        Catch ex As InvalidOperationException
        End Try
    End Sub

End Module
