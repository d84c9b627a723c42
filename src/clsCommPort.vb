' Finds the serial ports on the local machine with a WMI query and returns their device names in
' an array indexed by COM number.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Class clsCommPort
	
    Private Sub Class_Initialize_Renamed()
        Exit Sub
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
	
    ''' <summary>
    ''' Returns an array of iCommPortTotal + 1 entries. A slot is empty where no port has that
    ''' number. On any error bSetEnb is False and no array is returned.
    ''' </summary>
    Function GetEnbComPort(ByRef iCommPortTotal As Short, ByRef bSetEnb As Boolean) As String()
        On Error GoTo ErrHandler
        Dim sPortEnb(iCommPortTotal) As String
        Dim strComputer As String
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim iPortTotal As Short
        Dim strName As String
        strComputer = "."

        ' 診断モードで作成する
        objWMIService = GetObject("winmgmts:\\" & strComputer & "\root\cimv2")
        ' 列挙した情報を取得
        objItems = objWMIService.ExecQuery("Select * from Win32_PNPEntity Where (ClassGuid = '{4D36E978-E325-11CE-BFC1-08002BE10318}') and (Name like '%(COM%)')")
        iPortTotal = objItems.count
        strName = ""
        Dim strComTemp As String
        Dim strDeviceNo As String
        Dim iDeviceNo As Short
        For Each objItem In objItems
            ' デバイスドライバの名前を出力
            strComTemp = objItem.Name
            ' Takes the digits before the closing parenthesis. For example, "(COM12)" gives "12",
            ' and "(COM3)" gives "M3" and then "3".
            strDeviceNo = Microsoft.VisualBasic.Right(strComTemp, 3)
            strDeviceNo = Microsoft.VisualBasic.Left(strDeviceNo, 2)
            If Not IsNumeric(Microsoft.VisualBasic.Left(strDeviceNo, 1)) Then
                strDeviceNo = Microsoft.VisualBasic.Right(strDeviceNo, 1) 'COM?" ex)COM1
            End If
            iDeviceNo = strDeviceNo
            ' Ports numbered above iCommPortTotal are skipped, which keeps the index within the
            ' array.
            If iDeviceNo <= iCommPortTotal Then
                sPortEnb(iDeviceNo) = strComTemp
            End If
        Next
        GetEnbComPort = VB6.CopyArray(sPortEnb)
        bSetEnb = True
        Exit Function
ErrHandler:
        bSetEnb = False
    End Function

End Class
