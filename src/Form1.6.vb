' Declares the Windows SetupAPI interop types the form uses to look up devices: a device property
' key, class-filter flags, the device interface and device info records, and the registry property
' codes. These types hold no logic and only give native calls a fixed layout. Callers fill in each
' record's size field before passing it in.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods declared with Handles StatusBar1 receive this status bar's events.
    ''' </summary>
    Public WithEvents StatusBar1 As LogInStatusBar

    ''' <summary>
    ''' Pairs a property-set GUID with a property id; together they name one device property.
    ''' </summary>
    Public Structure DEVPROPKEY
        Public fmtid As Guid
        Public pid As UInteger
    End Structure

    ''' <summary>
    ''' The Flags attribute allows combining values with Or, e.g. DIGCF_PRESENT Or
    ''' DIGCF_DEVICEINTERFACE gives &amp;H12.
    ''' </summary>
    <Flags()>
    Public Enum DiGetClassFlags As UInteger
        DIGCF_DEFAULT = &H1
        DIGCF_PRESENT = &H2
        DIGCF_ALLCLASSES = &H4
        DIGCF_PROFILE = &H8
        DIGCF_DEVICEINTERFACE = &H10
    End Enum

    Public Structure SP_DEVICE_INTERFACE_DATA
        Public cbSize As Integer
        Public InterfaceClassGuid As Guid
        Public Flags As Integer
        Public Reserved As IntPtr
    End Structure

    ''' <summary>
    ''' DevicePath is marshalled inline as a fixed 260-character buffer, not as a pointer.
    ''' </summary>
    Public Structure SP_DEVICE_INTERFACE_DETAIL_DATA
        Public cbSize As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public DevicePath As String
    End Structure

    ''' <summary>
    ''' SetupAPI checks CbSize, so it must equal the marshalled size of this structure before any
    ''' call.
    ''' </summary>
    Public Structure SP_DEVINFO_DATA
        Public CbSize As UInteger
        Public ClassGuid As Guid
        Public DevInst As UInteger
        Public Reserved As IntPtr
    End Structure

    ''' <summary>
    ''' Each value selects one SPDRP registry property and must match the Windows constant exactly.
    ''' </summary>
    Public Enum SetupDiGetDeviceRegisTryPropertyEnum As UInteger
        SPDRP_DEVICEDESC = &H0
        SPDRP_HARDWAREID = &H1
        SPDRP_COMPATIBLEIDS = &H2
        SPDRP_UNUSED0 = &H3
        SPDRP_SERVICE = &H4
        SPDRP_UNUSED1 = &H5
        SPDRP_UNUSED2 = &H6
        SPDRP_CLASS = &H7
        SPDRP_CLASSGUID = &H8
        SPDRP_DRIVER = &H9
        SPDRP_CONFIGFLAGS = &HA
        SPDRP_MFG = &HB
        SPDRP_FRIENDLYNAME = &HC
        SPDRP_LOCATION_INFORMATION = &HD
        SPDRP_PHYSICAL_DEVICE_OBJECT_NAME = &HE
        SPDRP_CAPABILITIES = &HF
        SPDRP_UI_NUMBER = &H10
        SPDRP_UPPERFILTERS = &H11
        SPDRP_LOWERFILTERS = &H12
        SPDRP_BUSTYPEGUID = &H13
        SPDRP_LEGACYBUSTYPE = &H14
        SPDRP_BUSNUMBER = &H15
        SPDRP_ENUMERATOR_NAME = &H16
        SPDRP_SECURITY = &H17
        SPDRP_SECURITY_SDS = &H18
        SPDRP_DEVTYPE = &H19
        SPDRP_EXCLUSIVE = &H1A
        SPDRP_CHARACTERISTICS = &H1B
        SPDRP_ADDRESS = &H1C
        SPDRP_UI_NUMBER_DESC_FORMAT = &H1D
        SPDRP_DEVICE_POWER_DATA = &H1E
        SPDRP_REMOVAL_POLICY = &H1F
        SPDRP_REMOVAL_POLICY_HW_DEFAULT = &H20
        SPDRP_REMOVAL_POLICY_OVERRIDE = &H21
        SPDRP_INSTALL_STATE = &H22
        SPDRP_LOCATION_PATHS = &H23
        SPDRP_BASE_CONTAINERID = &H24
    End Enum
End Class
