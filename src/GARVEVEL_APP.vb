' Declares a Windows Forms window's construction, disposal and shared field state. The constructor
' only calls InitializeComponent, and Dispose releases the components container before the base
' form cleans up. Every other member is a form-level field, so buffers, counters, file dialogs,
' data tables and min/max values are shared by all of the form's methods and keep their values
' between calls. Arrays are declared by upper bound, so each holds one more element than the
' number given.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True) and only
            ' if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Const VendorID1 As Integer = &H1781
    Private Const ProductID1 As Integer = &H7EE
    Private pHandle1 As Integer
    ''' <summary>
    ''' objMutex is only declared here and stays Nothing until some code assigns a Mutex to it.
    ''' </summary>
    Private objMutex As Mutex

    ' The following are in the form of constants so that 
    ' they can be used in the Dim state- ments below. 
    Private Const BufferInSize As Integer = 64 'includes report ID.
    Private Const BufferOutSize As Integer = 64 'includes report ID.

    ''' <summary>
    ''' VB array bounds are inclusive, so BufferIn, BufferOut and TempBuffer each have 65 elements,
    ''' indices 0 to 64.
    ''' </summary>
    Dim BufferIn(BufferInSize) As Byte ' (BufferInSize - 1) bytes for return data.
    Dim BufferOut(BufferOutSize) As Byte ' Create a variable for the output buffer.
    Dim TempBuffer(BufferOutSize) As Byte ' for loading noninitial reports before sending them.
    Dim i As Integer ' Counter.
    Dim j As Integer
    Dim d As Double
    Dim line As String
    Dim read_bt As Boolean
    Dim DataReceived As Boolean
    Dim mask As Byte
    Dim bytes() As Byte
    Dim SaveString As String
    Dim OpenString As String
    Dim temp_string_array() As String
    ''' <summary>
    ''' Both dialogs are built once with the form and reused, so properties set during one use
    ''' remain on the next.
    ''' </summary>
    Dim saveFileDialog1 As New SaveFileDialog
    Dim OpenFileDialog1 As New OpenFileDialog
    Dim sw As System.IO.StreamWriter
    Dim infoReader As System.IO.FileInfo
    Dim megabytes As Double
    Dim temp_uint As UInt32
    ''' <summary>
    ''' A String array fits the String.Split overload that takes string separators, so text is split
    ''' on semicolons.
    ''' </summary>
    Dim StringSeparators As String() = {";"}
    ''' <summary>
    ''' CH has 25 slots, indices 0 to 24.
    ''' </summary>
    Dim CH(24) As String
    Dim time_stamp As Double
    Dim status_byte_high As Byte
    Dim status_byte_low As Byte
    ''' <summary>
    ''' hba and lba start with all eight bits False, while bh and bl each have nine slots, indices 0
    ''' to 8.
    ''' </summary>
    Dim hba As System.Collections.BitArray = New System.Collections.BitArray(8)
    Dim lba As System.Collections.BitArray = New System.Collections.BitArray(8)
    Dim bh(8) As String
    Dim bl(8) As String
    Dim start_acc As Integer
    Dim end_acc As Integer
    Dim start_alt As Integer
    Dim end_alt As Integer
    Dim start_pre As Integer
    Dim end_pre As Integer
    Dim start_vel As Integer
    Dim end_vel As Integer
    Dim ffo As Integer 'point where FIRE1 first fired
    Dim fso As Integer 'point where FIRE2 first fired
    Dim fto As Integer 'point where FIRE3 first fired
    Dim fro As Integer 'point where FIRE4 first fired
    Dim max_altitude As Double
    Dim max_altitude_position As Integer
    Dim max_velocity_asc As Double
    Dim max_velocity_des As Double
    Dim max_velocity As Double
    Dim max_velocity_altitude As Double
    Dim max_velocity_position As Integer
    Dim temp_acc_position As Integer
    Dim max_acc_position As Integer
    Dim max_g As Double
    Dim burnout_position As Integer
    Dim lineCount As Integer
    Dim lineCounter As Integer
    Dim x1 As Double
    Dim x2 As Double
    Dim x3 As Double
    Dim x4 As Double
    Dim x5 As Double
    Dim a1 As Double
    Dim a2 As Double
    Dim ACC_CAL_0 As UInt32
    Dim ACC_CAL_90 As UInt32
    Dim ACC_CAL_180 As UInt32
    Dim ACC_CAL_270 As UInt32
    Dim PRIMARY_BYTE0 As Byte
    Dim PRIMARY_BYTE1 As Byte
    Dim PRIMARY_BYTE2 As Byte
    Dim PRIMARY_BYTE3 As Byte
    Dim SECONDARY_BYTE0 As Byte
    Dim SECONDARY_BYTE1 As Byte
    Dim SECONDARY_BYTE2 As Byte
    Dim SECONDARY_BYTE3 As Byte
    Dim THIRD_BYTE0 As Byte
    Dim THIRD_BYTE1 As Byte
    Dim THIRD_BYTE2 As Byte
    Dim THIRD_BYTE3 As Byte
    Dim FOURTH_BYTE0 As Byte
    Dim FOURTH_BYTE1 As Byte
    Dim FOURTH_BYTE2 As Byte
    Dim FOURTH_BYTE3 As Byte
    Dim DEGREE_0_BYTE0 As Byte
    Dim DEGREE_0_BYTE1 As Byte
    Dim DEGREE_90_BYTE0 As Byte
    Dim DEGREE_90_BYTE1 As Byte
    Dim DEGREE_180_BYTE0 As Byte
    Dim DEGREE_180_BYTE1 As Byte
    Dim DEGREE_270_BYTE0 As Byte
    Dim DEGREE_270_BYTE1 As Byte
    ''' <summary>
    ''' The five tables are created when the form is constructed, so each form instance has its own
    ''' set, and each has a matching min/max field pair below.
    ''' </summary>
    Dim dt_alt As DataTable = New DataTable()
    Dim dt_pre As DataTable = New DataTable()
    Dim dt_acc As DataTable = New DataTable()
    Dim dt_vel As DataTable = New DataTable()
    Dim dt_tmp As DataTable = New DataTable()
    Dim acc_min As Double
    Dim acc_max As Double
    Dim pre_min As Double
    Dim pre_max As Double
    Dim alt_min As Double
    Dim alt_max As Double
    Dim vel_min As Double
    Dim vel_max As Double
    Dim tmp_min As Double
    Dim tmp_max As Double
End Class
