Imports App.Countdown
Imports System.Runtime.InteropServices

Namespace Global.StartTimeManagerLite
''' <summary>
''' Pack 1 adds no padding, so with one-byte Ansi characters the record is 578 bytes.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1)>
Public Structure NU_INFO

    'If you modify the NU_INFO structure here, you must also modify the version on I2C.H (STM32) and vice versa!
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)>
    Public licenceName As String

    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=50)>
    Public userName As String

    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)>
    Public computerName As String

    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=16)>
    Public ipAddress As String

End Structure
End Namespace
