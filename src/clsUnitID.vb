''' <summary>
''' Keeps a fixed table of comma-separated unit records, addressed by a type number and an id, and
''' answers lookups against it. New sizes the table first and then fills it, since filling an
''' unsized array would fail. getPump reads two four-digit fields by character position, while
''' getCTgain splits the record on commas and takes the fifth field. Both run under On Error Resume
''' Next and preset their results to 0, so a pair outside the table, or a slot that was never
''' filled, yields 0 instead of an error.
''' </summary>
Friend Class clsUnitID

''' <summary>
''' Sized 0 to 4 by 0 to 40 in New; each filled record holds nine fields whose first two repeat its
''' own type and id, and slots not filled below stay Nothing.
''' </summary>
Private UnitID(,) As String

Public Sub getPump(ByRef iTypeUnit As Short, ByRef lID As Integer, ByRef iPumpL As Short, ByRef iPumpH As Short)
    On Error Resume Next
    iPumpL = 0 : iPumpH = 0
    Dim sUnit As String, sAry() As String
    sUnit = UnitID(iTypeUnit, lID)
    ' Positions assume two-digit type and id fields and four-digit pump fields: for UnitID(3, 4) =
    ' "03,04,4400,1620,...", characters 7 to 10 give 4400 and 12 to 15 give 1620.
    iPumpL = Val(Mid$(sUnit, 7, 4))
    iPumpH = Val(Mid$(sUnit, 12, 4))
End Sub

Public Function getCTgain(ByRef iTypeUnit As Short, ByRef lID As Integer) As Integer

    On Error Resume Next

    getCTgain = 0

    Dim sUnit As String, sAry() As String
    sUnit = UnitID(iTypeUnit, lID)
    sAry = Split(sUnit, ",")
    ' Index 4 is the fifth field, converted implicitly to Integer, so UnitID(3, 4) gives 22726; a
    ' record with fewer than five fields raises an error that leaves the 0 set above.
    getCTgain = sAry(4)

End Function
''' <summary>
''' Must run after the ReDim in New; type 0 fills ids 0 to 7, type 1 only id 0, type 2 ids 0 to 14,
''' type 3 ids 0 to 7 and type 4 ids 0 to 40.
''' </summary>
Private Sub Class_Initialize_Renamed()


    UnitID(0, 0) = "00,00,0913,0356,07500,3,2,2,4"
    UnitID(0, 1) = "00,01,1455,0505,07500,3,2,2,4"
    UnitID(0, 2) = "00,02,0883,0000,07500,3,2,2,4"
    UnitID(0, 3) = "00,03,0570,0000,07500,3,2,2,4"
    UnitID(0, 4) = "00,04,0400,0000,07500,3,2,2,4"
    UnitID(0, 5) = "00,05,0883,0000,07500,3,2,2,4"
    UnitID(0, 6) = "00,06,0570,0000,07500,3,2,2,4"
    UnitID(0, 7) = "00,07,1455,0000,07500,3,2,2,4"

    UnitID(1, 0) = "01,00,0000,0000,07500,3,2,2,4"

    UnitID(2, 0) = "02,00,0400,0000,05625,5,2,2,7"
    UnitID(2, 1) = "02,01,0570,0000,05625,5,2,2,7"
    UnitID(2, 2) = "02,02,0570,0000,05625,5,2,2,7"
    UnitID(2, 3) = "02,03,0400,0000,05625,5,2,2,7"
    UnitID(2, 4) = "02,04,0570,0000,05625,5,2,2,7"
    UnitID(2, 5) = "02,05,0570,0000,05625,5,2,2,7"
    UnitID(2, 6) = "02,06,0400,0000,05625,5,2,2,7"
    UnitID(2, 7) = "02,07,0570,0000,05625,5,2,2,7"
    UnitID(2, 8) = "02,08,0570,0000,05625,5,2,2,7"
    UnitID(2, 9) = "02,09,0400,0000,05625,5,2,2,7"
    UnitID(2, 10) = "02,10,0400,0000,05625,5,2,2,7"
    UnitID(2, 11) = "02,11,0400,0000,05625,5,2,2,7"
    UnitID(2, 12) = "02,12,0400,0000,05625,5,2,2,7"
    UnitID(2, 13) = "02,13,0570,0000,05625,5,2,2,7"
    UnitID(2, 14) = "02,14,0400,0000,05625,5,2,2,7"

    UnitID(3, 0) = "03,00,1930,0668,11363,5,2,2,7"
    UnitID(3, 1) = "03,01,1930,0000,11363,5,2,2,7"
    UnitID(3, 2) = "03,02,1455,0000,11363,5,2,2,7"
    UnitID(3, 3) = "03,03,0883,0000,11363,5,2,2,7"
    UnitID(3, 4) = "03,04,4400,1620,22726,5,2,2,7"
    UnitID(3, 5) = "03,05,4400,1620,22726,5,2,2,7"
    UnitID(3, 6) = "03,06,0883,0000,11363,5,2,2,7"
    UnitID(3, 7) = "03,07,4400,0000,22726,5,2,2,7"

    UnitID(4, 0) = "04,00,0913,0000,11363,8,7,0,7"
    UnitID(4, 1) = "04,01,2070,0000,22726,8,7,0,7"
    UnitID(4, 2) = "04,02,3240,0000,22726,8,7,0,7"
    UnitID(4, 3) = "04,03,3240,0000,22726,8,7,0,7"
    UnitID(4, 4) = "04,04,0913,0000,11363,8,7,0,7"
    UnitID(4, 5) = "04,05,2070,0000,22726,8,7,0,7"
    UnitID(4, 6) = "04,06,2070,0000,22726,8,7,0,7"
    UnitID(4, 7) = "04,07,3240,0000,22726,8,7,0,7"
    UnitID(4, 8) = "04,08,2070,0000,22726,8,7,0,7"
    UnitID(4, 9) = "04,09,3240,0000,22726,8,7,0,7"
    UnitID(4, 10) = "04,10,4400,2780,53920,8,7,0,7"
    UnitID(4, 11) = "04,11,4400,2780,53920,8,7,0,7"
    UnitID(4, 12) = "04,12,4400,2780,53920,8,7,0,7"
    UnitID(4, 13) = "04,13,3240,0000,13051,8,7,0,7"
    UnitID(4, 14) = "04,14,3240,0000,13051,8,7,0,7"
    UnitID(4, 15) = "04,15,3240,0000,22726,8,7,0,7"
    UnitID(4, 16) = "04,16,3240,0000,13051,8,7,0,7"
    UnitID(4, 17) = "04,17,0913,0000,11363,8,7,0,7"
    UnitID(4, 18) = "04,18,4400,0000,26936,8,7,0,7"
    UnitID(4, 19) = "04,19,4400,0000,26936,8,7,0,7"
    UnitID(4, 20) = "04,20,5200,0000,53920,8,7,0,7"
    UnitID(4, 21) = "04,21,5200,0000,53920,8,7,0,7"
    UnitID(4, 22) = "04,22,5200,0000,53920,8,7,0,7"
    UnitID(4, 23) = "04,23,5200,0000,53920,8,7,0,7"
    UnitID(4, 24) = "04,24,4400,0000,26936,8,7,0,7"
    UnitID(4, 25) = "04,25,3120,0000,22726,8,7,0,7"
    UnitID(4, 26) = "04,26,3120,0000,22726,8,7,0,7"
    UnitID(4, 27) = "04,27,3120,0000,13051,8,7,0,7"
    UnitID(4, 28) = "04,28,3120,0000,22726,8,7,0,7"
    UnitID(4, 29) = "04,29,3120,0000,13051,8,7,0,7"
    UnitID(4, 30) = "04,30,3240,0000,53920,8,7,0,7"
    UnitID(4, 31) = "04,31,3240,0000,53920,8,7,0,7"
    UnitID(4, 32) = "04,32,4400,2780,26936,8,7,0,7"

    UnitID(4, 33) = "04,33,2070,0000,13051,8,7,0,7"
    UnitID(4, 34) = "04,34,7300,0000,40404,8,7,0,7"

    UnitID(4, 35) = "04,35,2070,0000,13051,8,7,0,7"
    UnitID(4, 36) = "04,36,7300,0000,40404,8,7,0,7"

    UnitID(4, 37) = "04,37,4400,0000,26936,8,7,0,7"
    UnitID(4, 38) = "04,38,1010,0000,11363,8,7,0,7"
    UnitID(4, 39) = "04,39,5200,0000,26936,8,7,0,7"


    UnitID(4, 40) = "04,40,4400,0000,26936,8,7,0,7"


End Sub
    Public Sub New()
        MyBase.New()
        ' Sets the bounds every lookup relies on; a type above 4 or an id above 40 falls outside,
        ' and the lookups then return 0.
        ReDim UnitID(4, 40)
        Class_Initialize_Renamed()
    End Sub
End Class
