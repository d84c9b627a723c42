Option Explicit On

'-------------------------------------------------------------------------------------------------
' Visible-light communication (VLC): the frame record that clsCommVlc parses, and the FTDI D2XX
' driver calls (FTD2XX.DLL) of the USB adapter it reads from.
'-------------------------------------------------------------------------------------------------
Module moduleCommVlc

    ''' <summary>
    ''' One 24-byte VLC frame: frame type, 4-character code (clsCommVlc.ECODE_OK when fine) and
    ''' eight 16-bit data words.
    ''' </summary>
    Public Structure typVLCdata
        Dim bFtype As Byte
        Dim sEcode As String
        <VBFixedArray(7)> Dim iWd() As Integer

        Public Sub Initialize()
            ReDim iWd(7)
        End Sub
    End Structure

    ''' <summary>
    ''' VLC frame types of the AKZ grids: piCapa units send the alarm history, the others the
    ''' warning history (inferred from the labels setInitVlcAkzFlexGrid chooses).
    ''' </summary>
    Public Enum EnumFtypeLorvirioAkz
        piCapa = clsCommVlc.F_TYPE.AKZ_ALARM_HIS
    End Enum

    '------------------------------------------------------------------------
    ' FTDI D2XX
    '------------------------------------------------------------------------
    Public Const FT_OK As Integer = 0
    Public Const FT_OPEN_BY_SERIAL_NUMBER As Integer = 1
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2
    Public Const FT_DATA_BITS_8 As Byte = 8
    Public Const FT_STOP_BITS_1 As Byte = 0
    Public Const FT_PARITY_NONE As Byte = 0
    Public Const FT_FLOW_RTS_CTS As Short = &H100

    Public FT_Status As Integer
    Public FT_Handle As IntPtr
    Public FT_RxQ_Bytes As Integer
    Public FT_Serial_Number As String
    Public FT_Description As String

    Private mbReadBuf() As Byte

    Public Declare Function FT_GetNumberOfDevices Lib "FTD2XX.DLL" Alias "FT_ListDevices" (ByRef arg1 As Integer, ByVal arg2 As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function FT_GetDeviceString Lib "FTD2XX.DLL" Alias "FT_ListDevices" (ByVal lIndex As Integer, ByVal sBuffer As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function FT_OpenBySerialNumber Lib "FTD2XX.DLL" Alias "FT_OpenEx" (ByVal sSerialNumber As String, ByVal lFlags As Integer, ByRef lHandle As IntPtr) As Integer
    Public Declare Function FT_ResetDevice Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr) As Integer
    Public Declare Function FT_Purge Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByVal lMask As Integer) As Integer
    Public Declare Function FT_SetBaudRate Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByVal lBaudRate As UInteger) As Integer
    Public Declare Function FT_SetDataCharacteristics Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByVal byWordLength As Byte, ByVal byStopBits As Byte, ByVal byParity As Byte) As Integer
    Public Declare Function FT_SetFlowControl Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByVal iFlowControl As Short, ByVal byXonChar As Byte, ByVal byXoffChar As Byte) As Integer
    Public Declare Function FT_SetRts Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr) As Integer
    Public Declare Function FT_SetDtr Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr) As Integer
    Public Declare Function FT_Close Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr) As Integer
    Public Declare Function FT_GetQueueStatus Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByRef lRxBytes As Integer) As Integer
    Public Declare Function FT_Read Lib "FTD2XX.DLL" (ByVal lHandle As IntPtr, ByVal bBuffer() As Byte, ByVal lBytesToRead As Integer, ByRef lBytesReturned As Integer) As Integer

    ''' <summary>
    ''' Reads iBytes queued bytes from the adapter into the read buffer.
    ''' </summary>
    Public Sub Read_Data_Bytes(ByVal iBytes As Integer)
        Dim iRead As Integer
        ReDim mbReadBuf(System.Math.Max(iBytes, 1) - 1)
        FT_Status = FT_Read(FT_Handle, mbReadBuf, iBytes, iRead)
        If FT_Status <> FT_OK Then iRead = 0
        ReDim Preserve mbReadBuf(System.Math.Max(iRead, 1) - 1)
    End Sub

    ''' <summary>
    ''' The first iBytes bytes of the last read.
    ''' </summary>
    Public Function getReadDataBytes(ByVal iBytes As Integer) As Byte()
        Dim b(iBytes - 1) As Byte
        Array.Copy(mbReadBuf, b, System.Math.Min(iBytes, mbReadBuf.Length))
        getReadDataBytes = b
    End Function

End Module
