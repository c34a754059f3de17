' Stand-in for the VELROTEC UV altimeter (a device, not to be had here), behind the USB
' interface stand-in McHid. It answers from state it keeps: the flight file's records (one a
' line: time;altitude;pressure;acceleration;temperature;status_high;status_low) are its flight
' memory and the source of its live readings, replayed from the moment it was plugged, one record
' every 0.025 s and again from the start after the last; settings and calibration written are
' kept and read back.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Linq

Friend Class VelrotecUV

    Private Const SecondsPerRecord As Double = 0.025

    Private flight As String() = {}
    Private memory As New List(Of String)
    Private pluggedAt As DateTime
    Private readPosition As Integer
    Private ReadOnly settings(15) As Byte
    Private ReadOnly calibration(7) As Byte
    ' The tag of a write waiting for its value (the next report), or -1.
    Private pendingTag As Integer = -1

    Public Sub Plug(ByVal records As String())
        flight = records.Where(Function(r) r.Trim() <> "").ToArray()
        memory = flight.ToList()
        pluggedAt = DateTime.Now
        readPosition = 0
        pendingTag = -1
    End Sub

    ''' <summary>Takes one report (byte 1 carries the command or value); returns the reply text,
    ''' or Nothing where the device sends none.</summary>
    Public Function Receive(ByVal report As Byte()) As String
        Dim value As Byte = report(1)
        If pendingTag >= 0 Then
            Select Case pendingTag
                Case 20 To 27 : settings(pendingTag - 20) = value
                Case 40 To 47 : settings(pendingTag - 40 + 8) = value
                Case 60 To 67 : calibration(pendingTag - 60) = value
            End Select
            pendingTag = -1
            Return Nothing
        End If
        Select Case value
            Case 20 To 27, 40 To 47, 60 To 67
                pendingTag = value
                Return Nothing
            Case 16
                memory.Clear()
                readPosition = 0
                Return value.ToString()
            Case 17
                readPosition = 0
                Return value.ToString()
            Case 18
                If readPosition >= memory.Count Then Return "255"
                readPosition += 1
                Return "D;" & readPosition & ";" & memory(readPosition - 1).Trim()
            Case 30 To 37 : Return settings(value - 30).ToString()
            Case 50 To 57 : Return settings(value - 50 + 8).ToString()
            Case 120 To 123
                ' The accelerometer's raw count: a 10-bit converter, 512 at 0 g, 100 counts a g.
                Return CInt(Math.Round(512 + 100 * Double.Parse(Reading(3), CultureInfo.InvariantCulture))).ToString()
            Case 124 To 127
                Dim k As Integer = (value - 124) * 2
                Return (calibration(k) + 256 * calibration(k + 1)).ToString()
            Case 130 : Return Reading(3)
            Case 131 : Return Reading(2)
            Case 132 : Return Reading(1)
            Case 133 : Return If(flight.Length = 0, "0", Field(flight(0), 2))
            Case 134 : Return Reading(4)
            Case 1 : Return value.ToString()
        End Select
        Return Nothing
    End Function

    ' Field k of the record being replayed now.
    Private Function Reading(ByVal k As Integer) As String
        If flight.Length = 0 Then Return "0"
        Dim elapsed As Double = (DateTime.Now - pluggedAt).TotalSeconds
        Return Field(flight(CInt(Math.Floor(elapsed / SecondsPerRecord)) Mod flight.Length), k)
    End Function

    Private Shared Function Field(ByVal record As String, ByVal k As Integer) As String
        Return record.Split(";"c)(k).Trim()
    End Function

End Class
