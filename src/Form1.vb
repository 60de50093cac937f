' Holds a Windows Forms window's connection flags, traffic counters, display options and latest
' readings, plus its designer-created controls. It also declares Win32 SetupAPI and Configuration
' Manager entry points for listing devices, reading their properties and walking the device tree.
' The device-list handle from SetupDiGetClassDevs stays open while the enumeration and property
' calls run and must then be released with SetupDiDestroyDeviceInfoList. The WithEvents controls
' let Handles clauses in other parts of the partial class bind their events.
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private notCon As Integer ' connection error count
    Private isConnected As Boolean
    Private JustConnected As Boolean
    Dim graph_count As Integer
    ''' <summary>
    ''' Long counters give far more headroom than Integer before they overflow on long sessions.
    ''' </summary>
    Private tx_count As Long
    Private rx_count As Long
    Private tx_failed As Long
    Dim imperial As Boolean
    Public debug As Boolean
    Private firmware As Double
    Private fet_calc As Boolean
    ''' <summary>
    ''' Declared without an As clause, so it is typed Object and can hold any value.
    ''' </summary>
    Private first_load
    Private PAcom As String
    Private device_curr_analysis As Boolean
    ''' <summary>
    ''' Shared, so one value serves every Form1 instance and can be read as Form1.PPB_type without a
    ''' form reference.
    ''' </summary>
    Public Shared PPB_type As String
    Public Shared ComPortName As String
    Private temp_symbol As String
    Private force_disconnect As Boolean
    Private xs_motor_run_status As Integer
    Private temp_volt_selector As Integer
    Dim ppbrev As String
    Private launch_firmware As Boolean
    Private receivedArg As String
    Private instance As String
    Private dchart As Date
    Private udp_port As Integer
    ''' <summary>
    ''' Public Double fields that other classes can read directly from the form instance.
    ''' </summary>
    Public temp, temp_raw, dp_raw, rh, dp, voltage, curr As Double
    ''' <summary>
    ''' Key passed ByRef to SetupDiGetDeviceProperty to choose which device property is read.
    ''' </summary>
    Dim DEVPKEY_Device_BusReportedDeviceDesc As DEVPROPKEY

    ''' <summary>
    ''' Designer convention: components added here are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' Reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents xs_speed_torrovio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_motor_step_min_3 As PPB.LogInButton
    Friend WithEvents xs_motor_step_min_2 As PPB.LogInButton
    Friend WithEvents xs_motor_step_min_1 As PPB.LogInButton
    Friend WithEvents xs_motor_step_plus_4 As PPB.LogInButton
    Friend WithEvents xs_motor_step_plus_3 As PPB.LogInButton
    Friend WithEvents xs_motor_step_plus_2 As PPB.LogInButton
    Friend WithEvents xs_motor_step_plus_1 As PPB.LogInButton
    Friend WithEvents LogInButton12 As PPB.LogInButton
    Friend WithEvents xs_focus_pos_label As PPB.LogInNormalTextBox
    Friend WithEvents LogInLabel5 As PPB.LogInLabel
    Friend WithEvents xs_step_goto As PPB.LogInNumeric
    Friend WithEvents LogInLabel10 As PPB.LogInLabel
    Friend WithEvents LogInPaginator4 As PPB.LogInPaginator
    Friend WithEvents LogInPaginator3 As PPB.LogInPaginator
    Friend WithEvents LogInButton13 As PPB.LogInButton
    Friend WithEvents xs_motor_move_label As PPB.LogInLabel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogInSeperator6 As PPB.LogInSeperator
    Friend WithEvents LogInSeperator5 As PPB.LogInSeperator
    Friend WithEvents xs_motor_gif As System.Windows.Forms.PictureBox
    Friend WithEvents LogInLabel11 As PPB.LogInLabel
    Friend WithEvents LogInLabel14 As PPB.LogInLabel
    Friend WithEvents LogInLabel13 As PPB.LogInLabel
    Friend WithEvents LogInLabel12 As PPB.LogInLabel
    Friend WithEvents uptimeLabel As PPB.LogInLabel
    Friend WithEvents model_label As PPB.LogInLabel
    Friend WithEvents label_aph As PPB.LogInNormalTextBox
    Friend WithEvents label_wph As PPB.LogInNormalTextBox
    Friend WithEvents label_consumption As PPB.LogInLabel
    Friend WithEvents label_avgcurrent As PPB.LogInNormalTextBox
    Friend WithEvents BattPaginator As PPB.LogInPaginator
    Friend WithEvents LabelNotSupport As PPB.LogInLabel
    Friend WithEvents focus_info As System.Windows.Forms.PictureBox
    Friend WithEvents AutoDewAgrGroupBox As PPB.LogInGroupBox
    Friend WithEvents DewAggrBar As PPB.LogInTrackBar
    Friend WithEvents LogInLabel3 As PPB.LogInLabel
    Friend WithEvents LogInLabel2 As PPB.LogInLabel
    Friend WithEvents DiagnosticsToolStripMenu As ToolStripMenuItem
    Friend WithEvents ConnectButtonTool As ToolStripSplitButton
    Friend WithEvents autoconnect_check As ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As ToolStripButton

    ''' <summary>
    ''' ExactSpelling with the W entry point binds the Unicode export directly. On failure the
    ''' returned handle is INVALID_HANDLE_VALUE (-1), and Marshal.GetLastWin32Error gives the cause
    ''' because SetLastError is True.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetClassDevsW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function SetupDiGetClassDevs(ByRef ClassGuid As Guid, <MarshalAs(UnmanagedType.LPTStr)> ByVal Enumerator As String, ByVal hwndParent As IntPtr, ByVal Flags As DiGetClassFlags) As IntPtr
    End Function

    ''' <summary>
    ''' MemberIndex counts up from 0 until the call returns False with ERROR_NO_MORE_ITEMS.
    ''' DeviceInfoData.cbSize must hold the structure size before the first call.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiEnumDeviceInfo", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function SetupDiEnumDeviceInfo(ByVal DeviceInfoSet As IntPtr, ByVal MemberIndex As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean
    End Function

    ''' <summary>
    ''' Usually called twice: first with an empty buffer, which fails with ERROR_INSUFFICIENT_BUFFER
    ''' and fills RequiredSize, then again with a buffer of that many bytes.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetDeviceRegistryPropertyW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function SetupDiGetDeviceRegistryProperty(ByVal DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByVal [Property] As SetupDiGetDeviceRegisTryPropertyEnum, ByVal PropertyRegDataType As IntPtr, ByVal PropertyBuffer As Byte(), ByVal PropertyBufferSize As Integer, ByRef RequiredSize As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Returns a CONFIGRET code, where 0 means success, and writes the parent's device instance to
    ''' dnParentDevInst. The starting instance comes from SP_DEVINFO_DATA.DevInst.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Parent", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function CM_Get_Parent(ByRef dnParentDevInst As UInteger, ByVal dnDevInst As UInteger, ByVal Flags As UInteger) As Integer
    End Function

    ''' <summary>
    ''' Same code convention as CM_Get_Parent, giving the first child instance.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Child", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function CM_Get_Child(ByRef dnChildDevInst As UInteger, ByVal dnDevInst As UInteger, ByVal Flags As UInteger) As Integer
    End Function

    ''' <summary>
    ''' BufferLen is a character count without the terminating null. For example, 20 needs 21
    ''' characters, which is 42 bytes in the Byte() buffer given to CM_Get_Device_ID.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Device_ID_Size", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function CM_Get_Device_ID_Size(ByRef BufferLen As UInteger, ByVal dnDevInst As UInteger, ByVal Flags As UInteger) As Integer
    End Function

    ''' <summary>
    ''' PropertyBufferSize is counted in characters, not bytes, so the byte array must be twice that
    ''' size.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Device_IDW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function CM_Get_Device_ID(ByVal dnDevInst As UInteger, ByVal PropertyBuffer As Byte(), ByVal PropertyBufferSize As Integer, ByVal Flags As UInteger) As Integer
    End Function

    ''' <summary>
    ''' With no ExactSpelling, the Unicode CharSet makes the runtime look up the W-suffixed export.
    ''' The buffer is an IntPtr, so the caller allocates and frees unmanaged memory. propertyType
    ''' reports the DEVPROPTYPE of the returned data, and flags must be 0.
    ''' </summary>
    <DllImport("Setupapi.dll", EntryPoint:="SetupDiGetDeviceProperty", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function SetupDiGetDeviceProperty(ByVal deviceInfoSet As IntPtr, <[In]()> ByRef DeviceInfoData As SP_DEVINFO_DATA, <[In]()> ByRef propertyKey As DEVPROPKEY, <Out()> ByRef propertyType As UInteger, ByVal propertyBuffer As IntPtr, ByVal propertyBufferSize As UInteger, <Out()> ByRef requiredSize As UInteger, ByVal flags As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' Releases the list from SetupDiGetClassDevs. After this call that handle and any
    ''' SP_DEVINFO_DATA taken from it must not be used.
    ''' </summary>
    <DllImport("Setupapi.dll", EntryPoint:="SetupDiDestroyDeviceInfoList", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function SetupDiDestroyDeviceInfoList(ByVal DeviceInfoSet As IntPtr) As Boolean
    End Function

End Class
