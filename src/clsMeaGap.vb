Imports System
''' <summary>
''' Serves lookups by zero-based position into a fixed table of ten gap values.
''' </summary>
Public Class clsMeaGap
    Dim MeaGap As Double() = New Double() {0.3, 0.4, 0.3, 0.4, 0.3, 0.3, 0.4, 0.3, 0.4, 0.3}
    Public Function getMeaGap(i As Integer) As Double
        ' Valid positions are 0 to 9; anything else returns -999.
        If i < 0 Or MeaGap.GetUpperBound(0) < i Then
            Return (-999.0)
        End If

        Return (MeaGap(i))

    End Function
End Class
