''' <summary>
''' The functions of the USB I/O device's native DLL that Form1 calls.
''' </summary>
Module DelcomDLL
    ' Floating-point version number of the DLL.
    Declare Function DelcomGetDLLVersion Lib "DelcomDLL.dll" () As Double
    ' Writes the DLL's date into the buffer.
    Declare Function DelcomGetDLLDate Lib "DelcomDLL.dll" (ByVal DateString As Text.StringBuilder) As Integer
    ' Nonzero when an n-th device (from 0) of the type (0 for any) is attached; writes its serial number into the buffer.
    Declare Function DelcomGetNthDevice Lib "DelcomDLL.dll" (ByVal DeviceType As Integer, ByVal Nth As Integer, ByVal SerialNumber As Text.StringBuilder) As Integer
    ' Handle of the device with that serial number, zero when it cannot be opened.
    Declare Function DelcomOpenDevice Lib "DelcomDLL.dll" (ByVal SerialNumber As Text.StringBuilder, ByVal Mode As Integer) As Integer
    Declare Function DelcomCloseDevice Lib "DelcomDLL.dll" (ByVal Handle As Integer) As Integer
    Declare Function DelcomReadPorts Lib "DelcomDLL.dll" (ByVal Handle As Integer, ByRef Port0 As Byte, ByRef Port1 As Byte) As Integer
    Declare Function DelcomWritePorts Lib "DelcomDLL.dll" (ByVal Handle As Integer, ByVal Port0 As Byte, ByVal Port1 As Byte) As Integer
End Module
