' Binds the functions of DinkeyChange.dll and DinkeyChange64.dll through P/Invoke and routes each
' call to the library that matches the process bitness. DinkeyNative32 and DinkeyNative64 declare
' the same entry points with the same signatures. Each DinkeyApi wrapper checks IntPtr.Size, calls
' the matching declaration, and hands back its return value and outputs unchanged. Results come
' back through the integer return value, through ByRef outputs, and through arrays passed straight
' to the native code. ReadPackedString splits a byte buffer into fixed nine-byte slots and reads
' each slot as a zero-terminated string.
Imports System.Runtime.InteropServices

''' <summary>
''' Declarations bound to the 32-bit library. The runtime loads a DllImport library only on the
''' first call to one of its functions, so this DLL is needed only when DinkeyApi picks this class,
''' which it does only when IntPtr.Size is 4.
''' </summary>
Friend Class DinkeyNative32

    ''' <summary>
    ''' Parameters without a modifier are ByVal in Visual Basic, so pnResult and pnIndex go in as
    ''' plain integers. The primitive arrays are pinned and passed as pointers to their first
    ''' element, so anything the native side writes into them is visible to the caller afterwards.
    ''' pnUsedLen comes back through its Out ByRef slot.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCGetInfo", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetInfo(pnResult As Integer,
                                   pnIndex As Integer,
                                   ByVal pzCode As String,
                                   ByVal nCodeLen As Integer,
                                   <Out> ByRef pnUsedLen As Integer,
                                   pnErrNum As Integer(),
                                   pnErrInfo As Integer(),
                                   pCode As Byte(),
                                   pMachID As UInteger(),
                                   pnNextAction As Integer()) As Integer
    End Function

    ''' <summary>
    ''' Passes pzField as an ANSI string and has no output parameters, so the returned integer is
    ''' its only result.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCGetDiagnosticInfo", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetDiagnosticInfo(ByVal pzField As String) _
    As Integer
    End Function

    ''' <summary>
    ''' The code string travels as ANSI text, and pnErrNum and pnReturnCode are written back into
    ''' the caller's variables alongside the returned integer.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCDoUpdateCodeString", CharSet:=CharSet.Ansi)>
    Friend Shared Function DoUpdateCodeString(ByVal pzCode As String,
                                              <Out> ByRef pnErrNum As Integer,
                                              <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    ''' <summary>
    ''' Same parameter shape as DoUpdateCodeString, with pzFilename in place of the code text.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCDoUpdateCodeFromFile", CharSet:=CharSet.Ansi)>
    Friend Shared Function DoUpdateCodeFromFile(ByVal pzFilename As String,
                                                <Out> ByRef pnErrNum As Integer,
                                                <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    <DllImport("DinkeyChange.dll", EntryPoint:="DCRestoreDinkeyFDLite", CharSet:=CharSet.Ansi)>
    Friend Shared Function RestoreDinkeyFDLite() As Integer
    End Function

    ''' <summary>
    ''' Both parameters are outputs: an unsigned 32-bit machine ID and a status in pnReturnCode, in
    ''' addition to the returned integer.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCGetMachineID", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetMachineId(<Out> ByRef pnMachineID As UInteger,
                                        <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    ''' <summary>
    ''' Takes a machine ID of the same UInteger type that GetMachineId produces, so that output can
    ''' be passed here directly; the status comes back in pnReturnCode.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCDownloadTempSoftwareKey", CharSet:=CharSet.Ansi)>
    Friend Shared Function DownloadTempSoftwareKey(ByVal nMachineID As UInteger,
                                                   <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    ''' <summary>
    ''' Nothing here derives nPWLen from pzPW, so both reach the native side exactly as the caller
    ''' passed them.
    ''' </summary>
    <DllImport("DinkeyChange.dll", EntryPoint:="DCDownloadDemoSoftwareKey", CharSet:=CharSet.Ansi)>
    Friend Shared Function DownloadDemoSoftwareKey(ByVal nMachineID As UInteger,
                                                   ByVal pzPW As String,
                                                   ByVal nPWLen As Integer,
                                                   <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

End Class

''' <summary>
''' Mirror of DinkeyNative32 bound to DinkeyChange64.dll. DinkeyApi passes identical arguments to
''' both classes, so any signature change must be made to both alike.
''' </summary>
Friend Class DinkeyNative64

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCGetInfo", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetInfo(pnResult As Integer,
                                   pnIndex As Integer,
                                   ByVal pzCode As String,
                                   ByVal nCodeLen As Integer,
                                   <Out> ByRef pnUsedLen As Integer,
                                   pnErrNum As Integer(),
                                   pnErrInfo As Integer(),
                                   pCode As Byte(),
                                   pMachID As UInteger(),
                                   pnNextAction As Integer()) As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCGetDiagnosticInfo", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetDiagnosticInfo(ByVal pzField As String) _
    As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCDoUpdateCodeString", CharSet:=CharSet.Ansi)>
    Friend Shared Function DoUpdateCodeString(ByVal pzCode As String,
                                              <Out> ByRef pnErrNum As Integer,
                                              <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCDoUpdateCodeFromFile", CharSet:=CharSet.Ansi)>
    Friend Shared Function DoUpdateCodeFromFile(ByVal pzFilename As String,
                                                <Out> ByRef pnErrNum As Integer,
                                                <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCRestoreDinkeyFDLite", CharSet:=CharSet.Ansi)>
    Friend Shared Function RestoreDinkeyFDLite() As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCGetMachineID", CharSet:=CharSet.Ansi)>
    Friend Shared Function GetMachineId(<Out> ByRef pnMachineID As UInteger,
                                        <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCDownloadTempSoftwareKey", CharSet:=CharSet.Ansi)>
    Friend Shared Function DownloadTempSoftwareKey(ByVal nMachineID As UInteger,
                                                   <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

    <DllImport("DinkeyChange64.dll", EntryPoint:="DCDownloadDemoSoftwareKey", CharSet:=CharSet.Ansi)>
    Friend Shared Function DownloadDemoSoftwareKey(ByVal nMachineID As UInteger,
                                                   ByVal pzPW As String,
                                                   ByVal nPWLen As Integer,
                                                   <Out> ByRef pnReturnCode As Integer) _
    As Integer
    End Function

End Class

''' <summary>
''' Each wrapper repeats the same bitness test, so callers do not have to choose between
''' DinkeyNative32 and DinkeyNative64 themselves.
''' </summary>
Friend Class DinkeyApi

    Friend Const FirstMode = 1
    Friend Const SecondMode = 2
    Friend Const ThirdMode = 3

    Friend Const FirstAccess = 1
    Friend Const SecondAccess = 2
    Friend Const FourthAccess = 4
    Friend Const SeventhMode = 7
    Friend Const SixthAccess = 6

    ''' <summary>
    ''' Forwards every argument unchanged and allocates nothing, so the arrays must already exist
    ''' with whatever lengths the native function uses; the wrapper adds no length or null checks.
    ''' </summary>
    Friend Shared Function GetInfo(ByVal pnResult As Integer,
                                   ByVal pnIndex As Integer,
                                   ByVal pzCode As String,
                                   ByVal nCodeLen As Integer,
                                   <Out()> ByRef pnUsedLen As Integer,
                                   ByVal pnErrNum As Integer(),
                                   ByVal pnErrInfo As Integer(),
                                   ByVal pCode As Byte(),
                                   ByVal pMachID As UInteger(),
                                   ByVal pnNextAction As Integer()) As Integer
        Dim nRetVal As Integer

        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one. Every wrapper below uses
        ' this test, and any size other than 4 takes the 64-bit library.
        If IntPtr.Size = 4 Then
            ' pnUsedLen is handed on ByRef, so the native value lands directly in the caller's
            ' variable.
            nRetVal = DinkeyNative32.GetInfo(pnResult,
                                             pnIndex,
                                             pzCode,
                                             nCodeLen,
                                             pnUsedLen,
                                             pnErrNum,
                                             pnErrInfo,
                                             pCode,
                                             pMachID,
                                             pnNextAction)
        Else
            nRetVal = DinkeyNative64.GetInfo(pnResult,
                                             pnIndex,
                                             pzCode,
                                             nCodeLen,
                                             pnUsedLen,
                                             pnErrNum,
                                             pnErrInfo,
                                             pCode,
                                             pMachID,
                                             pnNextAction)
        End If

        Return nRetVal

    End Function

    Friend Shared Function GetDiagnosticInfo(ByVal pzField As String) _
     As Integer

        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.GetDiagnosticInfo(pzField)
        Else
            nRetVal = DinkeyNative64.GetDiagnosticInfo(pzField)
        End If

        Return nRetVal

    End Function

    ''' <summary>
    ''' The caller's variables are forwarded by reference, so pnErrNum and pnReturnCode receive the
    ''' native values with no copy in between.
    ''' </summary>
    Friend Shared Function DoUpdateCodeString(ByVal pzCode As String,
                                              <Out()> ByRef pnErrNum As Integer,
                                              <Out()> ByRef pnReturnCode As Integer) _
                                              As Integer


        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.DoUpdateCodeString(pzCode,
                                                        pnErrNum,
                                                        pnReturnCode)
        Else
            nRetVal = DinkeyNative64.DoUpdateCodeString(pzCode,
                                                        pnErrNum,
                                                        pnReturnCode)
        End If

        Return nRetVal

    End Function

    Friend Shared Function DoUpdateCodeFromFile(ByVal pzFilename As String,
                                                <Out()> ByRef pnErrNum As Integer,
                                                <Out()> ByRef pnReturnCode As Integer) _
                                                As Integer

        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.DoUpdateCodeFromFile(pzFilename,
                                                          pnErrNum,
                                                          pnReturnCode)
        Else
            nRetVal = DinkeyNative64.DoUpdateCodeFromFile(pzFilename,
                                                          pnErrNum,
                                                          pnReturnCode)
        End If

        Return nRetVal

    End Function

    Friend Shared Function RestoreDinkeyFDLite() As Integer

        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.RestoreDinkeyFDLite()
        Else
            nRetVal = DinkeyNative64.RestoreDinkeyFDLite()
        End If

        Return nRetVal

    End Function

    ''' <summary>
    ''' Both outputs pass straight through. The ID read here fits the nMachineID parameter of
    ''' DownloadTempSoftwareKey and DownloadDemoSoftwareKey.
    ''' </summary>
    Friend Shared Function GetMachineId(<Out()> ByRef pnMachineID As UInteger,
                                        <Out()> ByRef pnReturnCode As Integer) _
                                        As Integer
        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.GetMachineId(pnMachineID,
                                                  pnReturnCode)
        Else
            nRetVal = DinkeyNative64.GetMachineId(pnMachineID,
                                                  pnReturnCode)
        End If

        Return nRetVal
    End Function

    Friend Shared Function DownloadTempSoftwareKey(ByVal nMachineID As UInteger,
                                                   <Out()> ByRef pnReturnCode As Integer) _
                                                   As Integer

        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.DownloadTempSoftwareKey(nMachineID,
                                                             pnReturnCode)
        Else
            nRetVal = DinkeyNative64.DownloadTempSoftwareKey(nMachineID,
                                                             pnReturnCode)
        End If

        Return nRetVal
    End Function

    ''' <summary>
    ''' pzPW and nPWLen are forwarded as given; this wrapper neither measures the string nor checks
    ''' the length.
    ''' </summary>
    Friend Shared Function DownloadDemoSoftwareKey(ByVal nMachineID As UInteger,
                                                   ByVal pzPW As String,
                                                   ByVal nPWLen As Integer,
                                                   <Out()> ByRef pnReturnCode As Integer) _
                                                   As Integer

        Dim nRetVal As Integer

        If IntPtr.Size = 4 Then
            nRetVal = DinkeyNative32.DownloadDemoSoftwareKey(nMachineID,
                                                             pzPW,
                                                             nPWLen,
                                                             pnReturnCode)
        Else
            nRetVal = DinkeyNative64.DownloadDemoSoftwareKey(nMachineID,
                                                             pzPW,
                                                             nPWLen,
                                                             pnReturnCode)
        End If

        Return nRetVal
    End Function

    ''' <summary>
    ''' Reads slot nModule from a buffer of fixed nine-byte slots, turning each byte into the
    ''' character with the same value until it meets a zero byte or the end of the slot. For
    ''' example, nModule 2 reads indices 18 through 26; if index 21 holds 0, the result is the three
    ''' characters from indices 18 to 20.
    ''' </summary>
    Friend Shared Function ReadPackedString(ByVal pCode As Byte(),
                                            ByVal nModule As Integer) _
                                            As String

        Dim sModuleCode As New System.Text.StringBuilder(8)
        Dim nCodeIdx As Integer

        ' Bounds run from nModule*9 to nModule*9+8 inclusive. A negative nModule raises
        ' IndexOutOfRangeException at once. So does a buffer shorter than the slot end, unless a
        ' zero byte stops the loop first.
        For nCodeIdx = (nModule * 9) To (((nModule + 1) * 9) - 1)

            ' A zero byte ends the string early, so any bytes after it in the slot are ignored.
            If pCode(nCodeIdx) = 0 Then
                Return sModuleCode.ToString
            Else
                ' ChrW maps bytes 0 to 255 straight to U+0000 to U+00FF with no code page
                ' decoding, so non-ASCII bytes appear as Latin-1 characters.
                sModuleCode.Append(ChrW(pCode(nCodeIdx)))
            End If

        Next nCodeIdx

        ' Reached only when all nine bytes are non-zero, which gives a nine-character string; the
        ' StringBuilder simply grows past its initial capacity of 8.
        Return sModuleCode.ToString

    End Function

End Class
